Imports Tordevik.Web
Imports System.Web
Imports System.Web.Profile
Imports System.Web.SessionState
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
    Public Class admin_users_sendmail_aspx
        Inherits Tordevik.Web.Manage.Users.sendmail
        Implements IRequiresSessionState, IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Users/sendmail.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/Users/sendmail.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile() As DefaultProfile
            Get
                Return CType(Me.Context.Profile, DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlliteralTitle() As Literal
            Dim literal As New Literal()
            literalTitle = literal
            literal.TemplateControl = Me
            literal.ID = "literalTitle"
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlliteralSendToEmail() As Literal
            Dim literal As New Literal()
            literalSendToEmail = literal
            literal.TemplateControl = Me
            literal.ID = "literalSendToEmail"
            Return literal
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSubject() As Tordevik.Control.TextBox
            Dim textBox As New Tordevik.Control.TextBox()
            txtSubject = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtSubject"
            textBox.Width = New Unit(500.0R, UnitType.Pixel)
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtContent() As Tordevik.Control.TextBox
            Dim textBox As New Tordevik.Control.TextBox()
            txtContent = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtContent"
            textBox.TextMode = TextBoxMode.MultiLine
            textBox.Height = New Unit(150.0R, UnitType.Pixel)
            textBox.Width = New Unit(600.0R, UnitType.Pixel)
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSend() As Tordevik.Control.Button
            Dim button As New Tordevik.Control.Button()
            btnSend = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnSend"
            button.EnableClientValidate = True
            button.Text = "发 送"
            RemoveHandler button.Click, AddressOf MyBase.btnSend_Click
            AddHandler button.Click, AddressOf MyBase.btnSend_Click
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnBack() As Tordevik.Control.Button
            Dim button As New Tordevik.Control.Button()
            btnBack = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnBack"
            button.EnableClientValidate = False
            button.Text = "返 回"
            RemoveHandler button.Click, AddressOf MyBase.btnBack_Click
            AddHandler button.Click, AddressOf MyBase.btnBack_Click
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<div class=""m_form"">" & vbCrLf & "        <table width=""100%"" border=""0"" cellpadding=""0"" cellspacing=""0"" class=""tab1"">" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    "))
            Dim titleLiteral As Literal = __BuildControlliteralTitle()
            parser.AddParsedSubObject(titleLiteral)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                  发送至" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim sendToEmailLiteral As Literal = __BuildControlliteralSendToEmail()
            parser.AddParsedSubObject(sendToEmailLiteral)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "              <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                  主题" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim subjectTextBox As Tordevik.Control.TextBox = __BuildControltxtSubject()
            parser.AddParsedSubObject(subjectTextBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "            <td class=""textright"" style=""width: 100px"">内容</td>" & vbCrLf & "            <td>" & vbCrLf & "            "))
            Dim contentTextBox As Tordevik.Control.TextBox = __BuildControltxtContent()
            parser.AddParsedSubObject(contentTextBox)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
            Dim sendButton As Tordevik.Control.Button = __BuildControlbtnSend()
            parser.AddParsedSubObject(sendButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
            parser.AddParsedSubObject(backButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_users_sendmail_aspx)
            __ctrl.MasterPageFile = "../form.master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1497691879
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
