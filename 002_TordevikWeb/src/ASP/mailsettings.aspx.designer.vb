Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_settings_mailsettings_aspx
    Inherits Global.Tordevik.Web.Manage.Settings.mailsettings
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Settings/mailsettings.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/Settings/mailsettings.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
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

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt;邮件参数设置" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSmtp() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        txtSmtp = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtSmtp"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPort() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        txtPort = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPort"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxEnableSSL() As System.Web.UI.WebControls.CheckBox
        Dim ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
        CheckBoxEnableSSL = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "CheckBoxEnableSSL"
        ctrl.Text = "启用SSL"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFrom() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        txtFrom = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtFrom"
        ctrl.Width = New System.Web.UI.WebControls.Unit(200.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFromTip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtFromTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtFromTip"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Global.Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = New Global.Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "邮箱地址格式不正确。"
        validator.Regex = "([a-zA-Z0-9_\.\-])+\@(([a-zA-Z0-9\-])+\.)+([a-zA-Z0-9]{2,4})+"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer19() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer19 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Nullable = True
        ctrl.ID = "ValidatorContainer19"
        ctrl.Description = "用于发送邮件的Email地址"
        ctrl.ControlToValidate = "txtFrom"
        ctrl.ContainerId = "sumSiteSetting"
        Me.__BuildControl__control2(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtUsername() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        txtUsername = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtUsername"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtUsernameTip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtUsernameTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtUsernameTip"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "msgNormal")
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("用于登录电子邮箱的用户名"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPassword() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        txtPassword = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPassword"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPasswordTip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtPasswordTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtPasswordTip"
        CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "msgNormal")
        Dim parser As System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("用于登录电子邮箱的密码"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSendToEmail() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        txtSendToEmail = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtSendToEmail"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSend() As Global.Tordevik.Control.Button
        Dim ctrl As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
        btnSend = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSend"
        ctrl.Text = "发送测试邮件"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnSend_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnSend_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Global.Tordevik.Control.Button
        Dim ctrl As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
        btnSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ctrl.EnableClientValidate = True
        ctrl.Text = "提 交"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnSave_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnSave_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Global.Tordevik.Control.Button
        Dim ctrl As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
        btnBack = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnBack"
        ctrl.EnableClientValidate = False
        ctrl.Text = "返 回"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnBack_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnBack_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsumSiteSetting() As Global.Tordevik.Control.Validator.ValidatorSummary
        Dim ctrl As Global.Tordevik.Control.Validator.ValidatorSummary = New Global.Tordevik.Control.Validator.ValidatorSummary()
        sumSiteSetting = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "sumSiteSetting"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(443343, 453, False))
        Dim smtpBox As Global.Tordevik.Control.TextBox = Me.__BuildControltxtSmtp()
        parser.AddParsedSubObject(smtpBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf &
            "            </tr>" & vbCrLf &
            "            <tr>" & vbCrLf &
            "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
            "                    端口号：" & vbCrLf &
            "                </td>" & vbCrLf &
            "                <td>" & vbCrLf &
            "                    "))
        Dim portBox As Global.Tordevik.Control.TextBox = Me.__BuildControltxtPort()
        parser.AddParsedSubObject(portBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf &
            "            </tr>" & vbCrLf &
            "              <tr>" & vbCrLf &
            "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
            "                    是否启用SSL：" & vbCrLf &
            "                </td>" & vbCrLf &
            "                <td>" & vbCrLf &
            "                    "))
        Dim sslCheckBox As System.Web.UI.WebControls.CheckBox = Me.__BuildControlCheckBoxEnableSSL()
        parser.AddParsedSubObject(sslCheckBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf &
            "            </tr>" & vbCrLf &
            "            <tr>" & vbCrLf &
            "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
            "                    Email地址：" & vbCrLf &
            "                </td>" & vbCrLf &
            "                <td>" & vbCrLf &
            "                    "))
        Dim fromBox As Global.Tordevik.Control.TextBox = Me.__BuildControltxtFrom()
        parser.AddParsedSubObject(fromBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim fromTip As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtFromTip()
        parser.AddParsedSubObject(fromTip)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim fromValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer19()
        parser.AddParsedSubObject(fromValidator)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf &
            "            </tr>" & vbCrLf &
            "            <tr>" & vbCrLf &
            "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
            "                    用户名：" & vbCrLf &
            "                </td>" & vbCrLf &
            "                <td>" & vbCrLf &
            "                    "))
        Dim usernameBox As Global.Tordevik.Control.TextBox = Me.__BuildControltxtUsername()
        parser.AddParsedSubObject(usernameBox)
        Dim usernameTip As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtUsernameTip()
        parser.AddParsedSubObject(usernameTip)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf &
            "            </tr>" & vbCrLf &
            "            <tr>" & vbCrLf &
            "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
            "                    密码：" & vbCrLf &
            "                </td>" & vbCrLf &
            "                <td>" & vbCrLf &
            "                    "))
        Dim passwordBox As Global.Tordevik.Control.TextBox = Me.__BuildControltxtPassword()
        parser.AddParsedSubObject(passwordBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim passwordTip As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtPasswordTip()
        parser.AddParsedSubObject(passwordTip)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf &
            "            </tr>" & vbCrLf &
            "            <tr>" & vbCrLf &
            "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
            "                    测试邮箱" & vbCrLf &
            "                </td>" & vbCrLf &
            "                <td>" & vbCrLf &
            "                    "))
        Dim sendToBox As Global.Tordevik.Control.TextBox = Me.__BuildControltxtSendToEmail()
        parser.AddParsedSubObject(sendToBox)
        Dim sendButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnSend()
        parser.AddParsedSubObject(sendButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf &
            "            </tr>" & vbCrLf &
            "        </table>" & vbCrLf &
            "        <div class=""submitWrap"">" & vbCrLf &
            "            "))
        Dim saveButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim backButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf &
            "    </div>" & vbCrLf &
            "    "))
        Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsumSiteSetting()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_settings_mailsettings_aspx)
        __ctrl.MasterPageFile = "../form.master"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1835117446
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
