' Shows ad HTML in a dialog so it can be copied, using a multiline text box, a client copy button
' and a cancel button inside the blank master. The content builder creates the text box and the
' server cancel button and sets __RenderContent1 as the render method. __RenderContent1 writes a
' copy_clip script bound to the box's client ID, a block of static markup from the string
' resource, and then the two controls by index. Base-class code reaches the box through the
' inherited txtHtml field.
Imports Tordevik.Web
Namespace Global.ASP
    Public Class admin_dialog_viewadhtml_aspx
        Inherits Tordevik.Web.Manage.Dialog.viewadhtml
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Dialog/viewadhtml.aspx"
            If Not admin_dialog_viewadhtml_aspx.__initialized Then
                admin_dialog_viewadhtml_aspx.__stringResource = MyBase.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/admin/Dialog/viewadhtml.aspx"
                dependencies(1) = "~/admin/blank.Master"
                admin_dialog_viewadhtml_aspx.__fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                admin_dialog_viewadhtml_aspx.__initialized = True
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
        ''' Seven rows by 500 pixels; in multiline mode the box renders as a textarea, so its text
        ''' is shown as content rather than parsed as markup.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtHtml() As System.Web.UI.WebControls.TextBox
            Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            txtHtml = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtHtml"
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
            ctrl.Rows = 7
            ctrl.Width = New System.Web.UI.WebControls.Unit(500.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' OnClientClick runs cancel() in the browser when the button is clicked.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlcancelButton() As Tordevik.Control.Button
            Dim ctrl As Tordevik.Control.Button = New Tordevik.Control.Button()
            cancelButton = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "cancelButton"
            ctrl.Text = "取 消"
            ctrl.OnClientClick = "cancel(); "
            Return ctrl
        End Function

        ''' <summary>
        ''' Children end up as index 0 for the text box and index 1 for the cancel button, the
        ''' indices __RenderContent1 uses.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim htmlBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtHtml()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(htmlBox)
            Dim cancelBtn As Tordevik.Control.Button = Me.__BuildControlcancelButton()
            parser.AddParsedSubObject(cancelBtn)
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderContent1))
        End Sub

        ''' <summary>
        ''' The script is split across writes: the first write ends inside $get(", the client ID
        ''' comes next, and the resource block must continue that same statement, so these three
        ''' writes cannot be reordered.
        ''' </summary>
        Private Sub __RenderContent1(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            __w.Write(vbCrLf & vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "        // <![CDATA[" & vbCrLf & "        function copy_clip() {" & vbCrLf & "            copy = $get(""")
            __w.Write(txtHtml.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 445217, 1370, False)
            parameterContainer.Controls(0).RenderControl(__w)
            ' The copy button is plain HTML that calls copy_clip() and never posts back; it sits
            ' between the text box and the cancel button.
            __w.Write(vbCrLf & "    <br />" & vbCrLf & "    <input id=""btnCopy"" type=""button"" value=""复 制"" onclick=""copy_clip()"" />" & vbCrLf & "    ")
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf)
        End Sub

        ''' <summary>
        ''' Sets an empty title and the blank master, then registers the content builder.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As admin_dialog_viewadhtml_aspx)
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "../blank.Master"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(admin_dialog_viewadhtml_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(admin_dialog_viewadhtml_aspx.__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return -2101763178
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
