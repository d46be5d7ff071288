' Builds the markup around ~/logout.aspx for the Tordevik.Web.logout page: a doctype and html
' opening, a head whose title carries fixed text, and a body with server form form1 around an
' empty div. FrameworkInitialize builds this tree before Load runs. The page's Load handler
' abandons the session and redirects, and that redirect ends the response before the tree is sent.
' Writable session state, which IRequiresSessionState provides, is needed because Session.Abandon
' is called. The constructor captures the dependency on the .aspx file once for the type, for
' FrameworkInitialize to attach.
Imports Tordevik.Web
Namespace Global.ASP
    Public Class logout_aspx
        Inherits Global.Tordevik.Web.logout
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Guards the one-time setup shared by all instances of this page type.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' The wrapped dependency on ~/logout.aspx, reused by every later instance.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/logout.aspx"
            If Not __initialized Then
                Dim dependencies(0) As String
                dependencies(0) = "~/logout.aspx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                ' Throws on the cast if the configured profile type differs, and needs a live
                ' request context.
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
            Dim htmlTitle As New System.Web.UI.HtmlControls.HtmlTitle()
            ' The title text goes in as a literal child, so it renders between the title tags
            ' unchanged.
            Dim parser As System.Web.UI.IParserAccessor = htmlTitle
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("登出"))
            Return htmlTitle
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As System.Web.UI.HtmlControls.HtmlHead
            ' The head is created with the tag name head and renders the title added below as its
            ' child.
            Dim htmlHead As New System.Web.UI.HtmlControls.HtmlHead("head")
            Dim htmlTitle As System.Web.UI.HtmlControls.HtmlTitle = __BuildControl__control3()
            Dim parser As System.Web.UI.IParserAccessor = htmlHead
            parser.AddParsedSubObject(htmlTitle)
            Return htmlHead
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As System.Web.UI.HtmlControls.HtmlForm
            Dim htmlForm As New System.Web.UI.HtmlControls.HtmlForm()
            ' Exposes the form through form1 to the page's own code.
            form1 = htmlForm
            htmlForm.ID = "form1"
            Dim parser As System.Web.UI.IParserAccessor = htmlForm
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div>" & vbCrLf & "    " & vbCrLf & "    </div>" & vbCrLf & "    "))
            Return htmlForm
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As logout_aspx)
            ' Culture comes first, so the controls added after it are built under the page
            ' culture.
            Me.InitializeCulture()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-/W3C/DTD XHTML 1.0 Transitional/EN"" ""http:/www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http:/www.w3.org/1999/xhtml"" >" & vbCrLf))
            Dim htmlHead As System.Web.UI.HtmlControls.HtmlHead = __BuildControl__control2()
            parser.AddParsedSubObject(htmlHead)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            Dim htmlForm As System.Web.UI.HtmlControls.HtmlForm = __BuildControlform1()
            parser.AddParsedSubObject(htmlForm)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The tree is built between the base setup and the dependency registration; reordering
            ' would attach dependencies to a page without its controls.
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' A constant used in view-state checks; no other page here returns the same value.
            Return 783430533
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
            ' The runtime entry point for each request; it passes straight to the base page, which
            ' runs the life cycle including FrameworkInitialize and Load.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
