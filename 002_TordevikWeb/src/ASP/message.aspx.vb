' Renders a message dialog inside the blank master, with fixed alert markup around an icon div, a
' heading literal, a message literal and a back link. There is no render delegate; the content
' builder adds literal markup and controls in alternating order, and the framework renders them in
' that same order. Each of the four controls is stored in an inherited field so base-class code
' can set its content. Static fields shared by all instances hold the string resource and
' dependency list, filled by the first constructor call.
Imports Tordevik.Web
Namespace Global.ASP
    Public Class admin_dialog_message_aspx
        Inherits Tordevik.Web.Manage.Dialog.message
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Only the first construction reads the string resource and wraps the two dependencies;
        ''' later instances reuse the shared fields.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Dialog/message.aspx"
            If Not admin_dialog_message_aspx.__initialized Then
                admin_dialog_message_aspx.__stringResource = MyBase.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/admin/Dialog/message.aspx"
                dependencies(1) = "~/admin/blank.Master"
                admin_dialog_message_aspx.__fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                admin_dialog_message_aspx.__initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        ''' <summary>
        ''' A server-side div, so its attributes can be set from code; the markup comment rendered
        ''' just before it names the three icon classes for normal, reminder and error messages. Its
        ''' only child is whitespace, so it renders as an empty div.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlicon() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            icon = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "icon"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Title literal placed between the &lt;h1&gt; and &lt;/h1&gt; written by the surrounding
        ''' literals.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLiteralTitle() As System.Web.UI.WebControls.Literal
            Dim ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
            LiteralTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "LiteralTitle"
            Return ctrl
        End Function

        ''' <summary>
        ''' Message literal written directly after the heading, with no wrapping element of its own.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLiteralMessage() As System.Web.UI.WebControls.Literal
            Dim ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
            LiteralMessage = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "LiteralMessage"
            Return ctrl
        End Function

        ''' <summary>
        ''' Back link styled with alertBackBtn; no URL or text is set here, so both depend on
        ''' base-class code.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlHyperLinkBack() As System.Web.UI.WebControls.HyperLink
            Dim ctrl As System.Web.UI.WebControls.HyperLink = New System.Web.UI.WebControls.HyperLink()
            HyperLinkBack = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "HyperLinkBack"
            ctrl.CssClass = "alertBackBtn"
            Return ctrl
        End Function

        ''' <summary>
        ''' Each literal opens or closes markup around the next control, so literals and controls
        ''' must stay paired in this order; the last literal closes the four divs opened before it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf & " <div class=""alertWrap"">" & vbCrLf & "        <div class=""alertContainer"">" & vbCrLf & "            <!-- 提示类别这里有三种，一般提示，警告，错误(对应不同的样式名alertIconNormal,alertIconRemind,alertIconFalse)-->" & vbCrLf & "            "))
            Dim iconDiv As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControlicon()
            parser.AddParsedSubObject(iconDiv)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            <div class=""alerContent"">" & vbCrLf & "                <h1>"))
            Dim titleLiteral As System.Web.UI.WebControls.Literal = Me.__BuildControlLiteralTitle()
            parser.AddParsedSubObject(titleLiteral)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("</h1>" & vbCrLf & "                 "))
            Dim messageLiteral As System.Web.UI.WebControls.Literal = Me.__BuildControlLiteralMessage()
            parser.AddParsedSubObject(messageLiteral)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                 <div class=""alertBtnContainer"">" & vbCrLf & "                   "))
            Dim backLink As System.Web.UI.WebControls.HyperLink = Me.__BuildControlHyperLinkBack()
            parser.AddParsedSubObject(backLink)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </div>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' Registers the content builder for the master's "content" placeholder; the page itself
        ''' adds only a trailing line break outside it. No title is set here.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As admin_dialog_message_aspx)
            __ctrl.MasterPageFile = "../blank.master"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' The resource pointer is set before the tree is built, matching the other dialogs.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(admin_dialog_message_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(admin_dialog_message_aspx.__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1837964552
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
