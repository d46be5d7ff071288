' Assembles the static page that ~/news.aspx renders over Tordevik.Web.news: a doctype and html
' opening, a head containing an empty title, and a body whose single server form, form1, wraps an
' empty div, then the closing body and html tags. The constructor records the dependency on the
' .aspx file once for the type through Shared fields. FrameworkInitialize then runs the base
' setup, builds the tree in render order, and attaches that dependency. The page takes read-write
' session state, and its type hash matches those of column_aspx and special_aspx.
Imports Tordevik.Web
Namespace Global.ASP
    Public Class news_aspx
        Inherits Global.Tordevik.Web.news
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Shared flag, so the dependency setup happens once per type and not once per request.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Filled by the first instance and passed to AddWrappedFileDependencies by every instance.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/news.aspx"
            If Not __initialized Then
                Dim dependencies(0) As String
                dependencies(0) = "~/news.aspx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                ' Fails with a cast error if the profile is another type; it is valid only during
                ' a request.
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As System.Web.HttpApplication
            Get
                ' The HttpApplication object serving the current request.
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.HtmlControls.HtmlTitle
            Dim htmlTitle As New System.Web.UI.HtmlControls.HtmlTitle()
            Return htmlTitle
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As System.Web.UI.HtmlControls.HtmlHead
            Dim htmlHead As New System.Web.UI.HtmlControls.HtmlHead("head")
            Dim htmlTitle As System.Web.UI.HtmlControls.HtmlTitle = __BuildControl__control3()
            ' Added through IParserAccessor, the title ends up as the head's only child.
            Dim parser As System.Web.UI.IParserAccessor = htmlHead
            parser.AddParsedSubObject(htmlTitle)
            Return htmlHead
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm
            Dim htmlForm As New System.Web.UI.HtmlControls.HtmlForm()
            ' Stores the form so code in the news page can use form1 directly.
            form1 = htmlForm
            htmlForm.ID = "form1"
            Dim parser As System.Web.UI.IParserAccessor = htmlForm
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div>" & vbCrLf & "    " & vbCrLf & "    </div>" & vbCrLf & "    "))
            Return htmlForm
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As news_aspx)
            ' The culture is applied before the tree is filled, so later controls see it.
            Me.InitializeCulture()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"" >" & vbCrLf))
            Dim htmlHead As System.Web.UI.HtmlControls.HtmlHead = __BuildControl__control2()
            ' Children render in the order they are added: opening literal, head, body literal,
            ' form, closing literal.
            parser.AddParsedSubObject(htmlHead)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            Dim htmlForm As System.Web.UI.HtmlControls.HtmlForm = __BuildControlform1()
            parser.AddParsedSubObject(htmlForm)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The base setup must come first, and the dependency is added once the tree is
            ' complete.
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' A fixed value the framework uses in view-state checks.
            Return -1616687229
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
