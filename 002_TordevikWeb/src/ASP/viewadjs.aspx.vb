' Renders a dialog on ../blank.Master that shows a seven-row, 500-pixel multi-line text box along
' with script and markup for copying its contents. __BuildControlContent1 adds the text box as the
' only child and hands rendering to __RenderContent1. That method writes the start of a copy_clip
' script that looks up the box by ClientID, then draws the box between two resource spans. The
' shared fields are filled by the first constructed instance and reused by later ones.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
    Public Class admin_dialog_viewadjs_aspx
        Inherits Tordevik.Web.Manage.Dialog.viewadjs
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Dialog/viewadjs.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/admin/Dialog/viewadjs.aspx"
                dependencies(1) = "~/admin/blank.Master"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtIframe() As TextBox
            Dim iframeBox As New TextBox()
            ' Kept in the inherited field, because __RenderContent1 reads its ClientID and
            ' code-behind can reach it.
            txtIframe = iframeBox
            iframeBox.TemplateControl = Me
            iframeBox.ApplyStyleSheetSkin(Me)
            iframeBox.ID = "txtIframe"
            ' Multi-line mode renders a textarea, so Rows sets its height to 7 lines.
            iframeBox.TextMode = TextBoxMode.MultiLine
            iframeBox.Rows = 7
            iframeBox.Width = New Unit(500.0R, UnitType.Pixel)
            Return iframeBox
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim iframeBox As TextBox = __BuildControltxtIframe()
            Dim parser As IParserAccessor = __ctrl
            ' The box becomes child 0, the index __RenderContent1 uses to draw it.
            parser.AddParsedSubObject(iframeBox)
            ' From here on the container renders only through __RenderContent1.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent1))
        End Sub

        Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            ' In copy_clip, names is set to "iframe" and a $get call is begun; the box's ClientID
            ' is written at render time because it can differ from the server ID under the master
            ' page's naming containers.
            __w.Write(vbCrLf & vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "        // <![CDATA[" & vbCrLf & "        function copy_clip(isjs) {" & vbCrLf & "            var names = """";" & vbCrLf & "//            if (isjs == 0) {" & vbCrLf & "                names = ""iframe"";" & vbCrLf & "                copy = $get(""")
            __w.Write(txtIframe.ClientID)
            ' A resource span, located by offset and length, continues the output up to where the
            ' text box is drawn.
            MyBase.WriteUTF8ResourceString(__w, 476544, 2095, False)
            parameterContainer.Controls(0).RenderControl(__w)
            ' The markup after the box also comes from the string resource.
            MyBase.WriteUTF8ResourceString(__w, 478639, 286, False)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_dialog_viewadjs_aspx)
            __ctrl.Title = ""
            ' Resolves to ~/admin/blank.Master, the second dependency listed in the constructor.
            __ctrl.MasterPageFile = "../blank.Master"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The pointer must be set before render writes any resource span.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1950665140
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
