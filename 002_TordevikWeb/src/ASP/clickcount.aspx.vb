' Puts a fixed page shell around the inherited Tordevik.Web.ads.clickcount logic at
' ~/ads/clickcount.aspx. The first constructor call wraps the dependency list and keeps it in
' shared fields, and every later instance reuses it. FrameworkInitialize then runs in a fixed
' order: base setup first, then the control tree, then the dependencies. The tree is DOCTYPE text,
' a head, and a form named form1. IRequiresSessionState gives each request read-write session
' state.
Imports Tordevik.Web
Namespace Global.ASP
    ''' <summary>
    ''' Click-count endpoint. Its markup is an empty head and a form holding only an empty div, so
    ''' any work is done in Tordevik.Web.ads.clickcount.
    ''' </summary>
    Public Class ads_clickcount_aspx
        Inherits Tordevik.Web.ads.clickcount
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Shared by every instance of this page type. Once it is True, later constructors skip
        ''' reading and wrapping the dependency list and reuse the stored result.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Runs on every instance, not just the first. Each page object therefore knows its own
            ' virtual path before FrameworkInitialize builds anything.
            MyBase.AppRelativeVirtualPath = "~/ads/clickcount.aspx"
            If Not __initialized Then
                Dim dependencies As String() = New String(0) {}
                dependencies(0) = "~/ads/clickcount.aspx"
                ' The list has one entry, the page's own markup file, because the page uses no
                ' master page or user controls.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                ' CType passes Nothing through as Nothing. A profile object of any other type
                ' throws InvalidCastException here.
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.HtmlControls.HtmlTitle
            Dim title As System.Web.UI.HtmlControls.HtmlTitle = New System.Web.UI.HtmlControls.HtmlTitle()
            Return title
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As System.Web.UI.HtmlControls.HtmlHead
            ' The string is the tag name the head renders with. The title built next becomes its
            ' only child.
            Dim head As System.Web.UI.HtmlControls.HtmlHead = New System.Web.UI.HtmlControls.HtmlHead("head")
            Dim title As System.Web.UI.HtmlControls.HtmlTitle = __BuildControl__control3()
            Dim parser As System.Web.UI.IParserAccessor = head
            parser.AddParsedSubObject(title)
            Return head
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm
            Dim form As System.Web.UI.HtmlControls.HtmlForm = New System.Web.UI.HtmlControls.HtmlForm()
            ' The inherited form1 field is set before anything else, so the base class reaches
            ' this same instance.
            form1 = form
            form.ID = "form1"
            Dim parser As System.Web.UI.IParserAccessor = form
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div>" & vbCrLf &
                "    " & vbCrLf &
                "    </div>" & vbCrLf &
                "    "))
            Return form
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As ads_clickcount_aspx)
            ' Culture is set before any control is added. Text built later therefore uses the
            ' request's culture.
            Me.InitializeCulture()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf &
                "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf &
                vbCrLf &
                "<html xmlns=""http://www.w3.org/1999/xhtml"" >" & vbCrLf))
            ' Head, body text, form and closing text are added in this order because the children
            ' render in the order they were added.
            Dim head As System.Web.UI.HtmlControls.HtmlHead = __BuildControl__control2()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            Dim form As System.Web.UI.HtmlControls.HtmlForm = __BuildControlform1()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            ' This runs after the tree is built. It attaches the list prepared once in the
            ' constructor to this instance.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' A fixed constant. The other pages here return different values.
            Return -1616687229
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Adds nothing to the inherited request handling; the whole lifecycle runs in the base
            ' page.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
