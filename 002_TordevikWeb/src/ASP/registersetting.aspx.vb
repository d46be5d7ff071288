' Builds the admin page for registration and login settings entirely in code: a breadcrumb, then
' one table of input controls placed into the master page's "navigator" and "content" regions.
' FrameworkInitialize drives construction by pointing the page at its shared string resource, then
' calling __BuildControlTree, which registers the two content builders. The "content" builder
' creates each control through its own builder method and appends it between literal HTML
' fragments, so the order of AddParsedSubObject calls is the render order. Each builder stores its
' control in a field of the base class, where the load and save logic reads it. The shared fields
' filled by the first constructor call are reused by every later instance.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Tordevik.Control.Validator

Namespace Global.ASP
''' <summary>
''' Page class for the registration-settings screen; the inherited registersetting class supplies
''' the control fields and the Click handlers wired below, and IRequiresSessionState gives the
''' request read/write session state.
''' </summary>
Public Class admin_settings_registersetting_aspx
    Inherits Tordevik.Web.Manage.Settings.registersetting
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared, so the resource and dependency setup in the constructor runs for the first instance
    ''' only; every later request reuses the cached values.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds the string resource that CreateResourceBasedLiteralControl reads from once
    ''' FrameworkInitialize has passed it to SetStringResourcePointer.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped dependency list built once in the constructor and attached to each instance in
    ''' FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Set on every instance, before the shared-state check, because the virtual path belongs
        ' to each page object and not to the shared fields.
        MyBase.AppRelativeVirtualPath = "~/admin/Settings/registersetting.aspx"
        ' Only the first constructor call does this work; afterwards __initialized is True and the
        ' shared fields are read as they are.
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' Upper bound 3 gives four slots, indices 0 to 3, one for each file below; adding a
            ' dependency means raising this bound too.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Settings/registersetting.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' The page plus the two master pages and the footer user control are listed, so a
            ' change to any of these four files counts as a change to this page.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' CType throws InvalidCastException if the current context's profile is not a DefaultProfile,
    ''' so this property is usable only where that profile type is configured.
    ''' </summary>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Shortcut to the HttpApplication that is serving the current request.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;注册参数设置" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ListItem
        Dim item As New ListItem()
        item.Selected = True
        item.Value = "1"
        item.Text = "开启"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "关闭"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
        Dim item1 As ListItem = __BuildControl__control3()
        __ctrl.Add(item1)
        Dim item2 As ListItem = __BuildControl__control4()
        __ctrl.Add(item2)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonListAllowRegister() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        RadioButtonListAllowRegister = ctrl
        ctrl.TemplateControl = Me
        ' The stylesheet skin is applied before the explicit settings below, so ID, layout and
        ' items set here override anything the theme supplies.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadioButtonListAllowRegister"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ' Horizontal direction with Flow layout renders the two radio buttons side by side without
        ' a wrapping table.
        ctrl.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control2(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As ListItem
        Dim item As New ListItem()
        item.Selected = True
        item.Value = "1"
        item.Text = "开启"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "关闭"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control5(ByVal __ctrl As ListItemCollection)
        Dim item1 As ListItem = __BuildControl__control6()
        __ctrl.Add(item1)
        Dim item2 As ListItem = __BuildControl__control7()
        __ctrl.Add(item2)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonListAllowLogin() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        RadioButtonListAllowLogin = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadioButtonListAllowLogin"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ctrl.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control5(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxListAllowFields() As CheckBoxList
        Dim ctrl As New CheckBoxList()
        CheckBoxListAllowFields = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "CheckBoxListAllowFields"
        ' With five columns and horizontal direction, items fill across first; for example 12
        ' items render as rows of 5, 5 and 2.
        ctrl.RepeatColumns = 5
        ctrl.CssClass = "check"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ctrl.Width = New Unit(600.0R, UnitType.Pixel)
        ' Border style None with a zero-pixel width removes the list's table border regardless of
        ' what the skin applied above set.
        ctrl.BorderStyle = System.Web.UI.WebControls.BorderStyle.None
        ctrl.BorderWidth = New Unit(0.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPort() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        txtPort = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPort"
        ctrl.Width = New Unit(40.0R, UnitType.Pixel)
        ' MaxLength 3 caps typed input at three characters, so together with the non-negative
        ' integer check the accepted range is 0 to 999; "1000" cannot be typed.
        ctrl.MaxLength = 3
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPortTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        txtPortTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtPortTip"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As InputNumberClientValidator
        Dim validator As New InputNumberClientValidator()
        validator.ErrorMessage = "请输入大于等于0的整数。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputNumberClientValidator = __BuildControl__control9()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer15() As ValidatorContainer
        Dim ctrl As New ValidatorContainer()
        ValidatorContainer15 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' Nullable False, set on each of these number containers, marks the field as not allowed
        ' to be left empty.
        ctrl.Nullable = False
        ctrl.ID = "ValidatorContainer15"
        ' Description example: "10" means a user counts as online only after being logged in for
        ' at least 10 minutes.
        ctrl.Description = "例如：““10””表示用户登陆至少10分钟以上才算当前在线。"
        ctrl.ControlToValidate = "txtPort"
        ' ContainerId names the ValidatorSummary with ID "sumSiteSetting" that is added at the end
        ' of the content region, so messages are collected there.
        ctrl.ContainerId = "sumSiteSetting"
        __BuildControl__control8(ctrl.Validators)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFailedCountMinutes() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        txtFailedCountMinutes = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtFailedCountMinutes"
        ctrl.Width = New Unit(40.0R, UnitType.Pixel)
        ctrl.MaxLength = 3
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFailedCountMinutesTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        txtFailedCountMinutesTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtFailedCountMinutesTip"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As InputNumberClientValidator
        Dim validator As New InputNumberClientValidator()
        validator.ErrorMessage = "请输入大于等于0的整数。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputNumberClientValidator = __BuildControl__control11()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer3() As ValidatorContainer
        Dim ctrl As New ValidatorContainer()
        ValidatorContainer3 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Nullable = False
        ctrl.ID = "ValidatorContainer3"
        ' The description defines the lock window: with "10", an account is locked if its password
        ' or security-answer failures reach the set limit within 10 minutes.
        ctrl.Description = "例如：““10””表示用户在10分钟内，密码或者安全问答连续错误达到所设置的错误次数则帐号被锁定。"
        ctrl.ControlToValidate = "txtFailedCountMinutes"
        ctrl.ContainerId = "sumSiteSetting"
        __BuildControl__control10(ctrl.Validators)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtMaxFailedPasswordCount() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        txtMaxFailedPasswordCount = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtMaxFailedPasswordCount"
        ctrl.Width = New Unit(40.0R, UnitType.Pixel)
        ctrl.MaxLength = 3
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtMaxFailedPasswordCountTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        txtMaxFailedPasswordCountTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtMaxFailedPasswordCountTip"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As InputNumberClientValidator
        Dim validator As New InputNumberClientValidator()
        validator.ErrorMessage = "请输入大于等于0的整数。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control12(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputNumberClientValidator = __BuildControl__control13()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer4() As ValidatorContainer
        Dim ctrl As New ValidatorContainer()
        ValidatorContainer4 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Nullable = False
        ctrl.ID = "ValidatorContainer4"
        ' Example from the description: "10" locks the account after 10 consecutive wrong
        ' passwords within the lock window.
        ctrl.Description = "例如：““10””表示用户在帐号锁定启动时间内连续10次输入密码错误，则帐号被系统自动锁定。"
        ctrl.ControlToValidate = "txtMaxFailedPasswordCount"
        ctrl.ContainerId = "sumSiteSetting"
        __BuildControl__control12(ctrl.Validators)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtMaxAsking() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        txtMaxAsking = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtMaxAsking"
        ctrl.Width = New Unit(40.0R, UnitType.Pixel)
        ctrl.MaxLength = 3
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtMaxAskingTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        txtMaxAskingTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtMaxAskingTip"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As InputNumberClientValidator
        Dim validator As New InputNumberClientValidator()
        validator.ErrorMessage = "请输入大于等于0的整数。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputNumberClientValidator = __BuildControl__control15()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer5() As ValidatorContainer
        Dim ctrl As New ValidatorContainer()
        ValidatorContainer5 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Nullable = False
        ctrl.ID = "ValidatorContainer5"
        ' Example from the description: "10" locks the account after 10 consecutive wrong security
        ' answers within the lock window.
        ctrl.Description = "例如：““10””表示用户在帐号锁定启动时间内连续10次输入安全问答错误，则帐号被系统自动锁定。"
        ctrl.ControlToValidate = "txtMaxAsking"
        ctrl.ContainerId = "sumSiteSetting"
        __BuildControl__control14(ctrl.Validators)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkReEmail() As CheckBox
        Dim ctrl As New CheckBox()
        chkReEmail = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkReEmail"
        ctrl.Text = "允许Email重复"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkActiveEmail() As CheckBox
        Dim ctrl As New CheckBox()
        chkActiveEmail = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkActiveEmail"
        ctrl.Text = "启用邮件激活帐号"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkRequireCodeWhenRegister() As CheckBox
        Dim ctrl As New CheckBox()
        chkRequireCodeWhenRegister = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkRequireCodeWhenRegister"
        ctrl.Text = "前台注册时要求验证码"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkRequireCodeWhenLogin() As CheckBox
        Dim ctrl As New CheckBox()
        chkRequireCodeWhenLogin = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkRequireCodeWhenLogin"
        ctrl.Text = "前台登录时要求验证码"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkEnableAsking() As CheckBox
        Dim ctrl As New CheckBox()
        chkEnableAsking = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkEnableAsking"
        ctrl.Text = "启用安全问答"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPasswordLenth() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        txtPasswordLenth = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPasswordLenth"
        ctrl.Width = New Unit(40.0R, UnitType.Pixel)
        ctrl.MaxLength = 3
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPasswordLenthTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        txtPasswordLenthTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtPasswordLenthTip"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As InputNumberClientValidator
        Dim validator As New InputNumberClientValidator()
        validator.ErrorMessage = "请输入大于等于0的整数。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputNumberClientValidator = __BuildControl__control17()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As ValidatorContainer
        Dim ctrl As New ValidatorContainer()
        ValidatorContainer1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Nullable = False
        ctrl.ID = "ValidatorContainer1"
        ' The description says a blank or 0 value means six characters; that default is stated to
        ' the admin in this text and is not applied in this page's own code.
        ctrl.Description = "例如：““6”” 表示用户注册时密码至少需要输入6位。此项不填或填写0系统默认为6位。"
        ctrl.ControlToValidate = "txtPasswordLenth"
        ctrl.ContainerId = "sumSiteSetting"
        __BuildControl__control16(ctrl.Validators)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As ListItem
        Dim item As New ListItem()
        item.Text = "明文"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As ListItem
        Dim item As New ListItem()
        item.Text = "加密"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As ListItem
        Dim item As New ListItem()
        item.Text = "哈希"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control18(ByVal __ctrl As ListItemCollection)
        Dim item1 As ListItem = __BuildControl__control19()
        __ctrl.Add(item1)
        Dim item2 As ListItem = __BuildControl__control20()
        __ctrl.Add(item2)
        Dim item3 As ListItem = __BuildControl__control21()
        __ctrl.Add(item3)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldrpPasswordType() As DropDownList
        Dim ctrl As New DropDownList()
        drpPasswordType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpPasswordType"
        ctrl.Width = New Unit(102.0R, UnitType.Pixel)
        __BuildControl__control18(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As ListItem
        Dim item As New ListItem()
        item.Text = "SHA1加密"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As ListItem
        Dim item As New ListItem()
        item.Text = "MD532位加密"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control22(ByVal __ctrl As ListItemCollection)
        Dim item1 As ListItem = __BuildControl__control23()
        __ctrl.Add(item1)
        Dim item2 As ListItem = __BuildControl__control24()
        __ctrl.Add(item2)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldrpPasswordFormat() As DropDownList
        Dim ctrl As New DropDownList()
        drpPasswordFormat = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpPasswordFormat"
        __BuildControl__control22(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAgreement() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        txtAgreement = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtAgreement"
        ctrl.TextMode = TextBoxMode.MultiLine
        ctrl.Rows = 7
        ctrl.Width = New Unit(650.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtEmailTitle() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        txtEmailTitle = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtEmailTitle"
        ctrl.TextMode = TextBoxMode.SingleLine
        ctrl.Width = New Unit(650.0R, UnitType.Pixel)
        ctrl.Text = "网站激活邮件"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtEmailContent() As Tordevik.Control.TextBox
        ' Default activation email body; the {@username} and {@code} placeholders inside the link
        ' are tokens listed in Div1, which other code replaces when the mail is sent.
        Dim ctrl As New Tordevik.Control.TextBox()
        txtEmailContent = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtEmailContent"
        ctrl.TextMode = TextBoxMode.MultiLine
        ctrl.Rows = 7
        ctrl.Width = New Unit(650.0R, UnitType.Pixel)
        ctrl.Text = "亲爱的{@username}，请点击此链接：<a href='http://localhost/register/activeuser.aspx?username={@username}&code={@code}'>http://localhost/register/activeuser.aspx?username={@username}&code={@code}</a> 激活您的帐号。"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDiv1() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        Div1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "Div1"
        ' The class attribute is set through IAttributeAccessor because HtmlGenericControl has no
        ' CssClass property.
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "msgNone")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        内容参数：，用户名:{@username}，邮箱:{@email}，密码问题:{@passwordQuestion}，激活码：{@code}。" & vbCrLf & "                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxForgetPaswordTitle() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        TextBoxForgetPaswordTitle = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxForgetPaswordTitle"
        ctrl.TextMode = TextBoxMode.SingleLine
        ctrl.Width = New Unit(650.0R, UnitType.Pixel)
        ctrl.Text = "找回密码邮件标题"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxForgetPaswordBody() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        TextBoxForgetPaswordBody = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxForgetPaswordBody"
        ctrl.TextMode = TextBoxMode.MultiLine
        ctrl.Rows = 7
        ctrl.Width = New Unit(650.0R, UnitType.Pixel)
        ctrl.Text = "亲爱的{@username}，请点击此链接：<a href='http://localhost/register/resetpassword.aspx?username={@username}&code={@code}'>http://localhost/register/resetpassword.aspx?username={@username}&code={@code}</a> 激活您的帐号。"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDiv2() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        Div2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "Div2"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "msgNone")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        内容参数：，用户名:{@username}，激活码：{@code}。" & vbCrLf & "                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Tordevik.Control.Button
        Dim ctrl As New Tordevik.Control.Button()
        btnSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ctrl.EnableClientValidate = True
        ctrl.Text = "提 交"
        ' Removing before adding keeps exactly one subscription of btnSave_Click even if this runs
        ' on a control that already has the handler; on a new control the removal does nothing.
        RemoveHandler ctrl.Click, AddressOf MyBase.btnSave_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnSave_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Tordevik.Control.Button
        Dim ctrl As New Tordevik.Control.Button()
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

    <DebuggerNonUserCode()>
    Private Function __BuildControlsumSiteSetting() As ValidatorSummary
        Dim ctrl As New ValidatorSummary()
        sumSiteSetting = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "sumSiteSetting"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' Opening markup comes from the page's string resource, read at offset 433400 with length
        ' 584, which works only because FrameworkInitialize set the resource pointer first.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(433400, 584, False))
        Dim allowRegisterList As RadioButtonList = __BuildControlRadioButtonListAllowRegister()
        parser.AddParsedSubObject(allowRegisterList)
        ' Literal HTML closes the current row and opens the "front-end login" row; every control
        ' from here on is framed by fragments like this.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td style=""width:100px;"" class=""textright"">" & vbCrLf & "                    前台登录功能" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim allowLoginList As RadioButtonList = __BuildControlRadioButtonListAllowLogin()
        parser.AddParsedSubObject(allowLoginList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td style=""width:100px;"" class=""textright"">" & vbCrLf & "                    会员信息字段设置" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim allowFieldsList As CheckBoxList = __BuildControlCheckBoxListAllowFields()
        parser.AddParsedSubObject(allowFieldsList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    用户在线分钟数" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        ' The online-minutes row takes the pattern shared by the number fields: box, tip span,
        ' then validator container, each separated by whitespace literals.
        Dim portBox As Tordevik.Control.TextBox = __BuildControltxtPort()
        parser.AddParsedSubObject(portBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim portTip As HtmlGenericControl = __BuildControltxtPortTip()
        parser.AddParsedSubObject(portTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim portValidator As ValidatorContainer = __BuildControlValidatorContainer15()
        parser.AddParsedSubObject(portValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    锁定启动分钟数" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim failedMinutesBox As Tordevik.Control.TextBox = __BuildControltxtFailedCountMinutes()
        parser.AddParsedSubObject(failedMinutesBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim failedMinutesTip As HtmlGenericControl = __BuildControltxtFailedCountMinutesTip()
        parser.AddParsedSubObject(failedMinutesTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim failedMinutesValidator As ValidatorContainer = __BuildControlValidatorContainer3()
        parser.AddParsedSubObject(failedMinutesValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    密码最大错误次数" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim maxFailedBox As Tordevik.Control.TextBox = __BuildControltxtMaxFailedPasswordCount()
        parser.AddParsedSubObject(maxFailedBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim maxFailedTip As HtmlGenericControl = __BuildControltxtMaxFailedPasswordCountTip()
        parser.AddParsedSubObject(maxFailedTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim maxFailedValidator As ValidatorContainer = __BuildControlValidatorContainer4()
        parser.AddParsedSubObject(maxFailedValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    安全问答最大错误次数" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim maxAskingBox As Tordevik.Control.TextBox = __BuildControltxtMaxAsking()
        parser.AddParsedSubObject(maxAskingBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim maxAskingTip As HtmlGenericControl = __BuildControltxtMaxAskingTip()
        parser.AddParsedSubObject(maxAskingTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim maxAskingValidator As ValidatorContainer = __BuildControlValidatorContainer5()
        parser.AddParsedSubObject(maxAskingValidator)
        ' A second resource fragment, offset 433984 and length 373, holds the markup between the
        ' last number field and the check-box row.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(433984, 373, False))
        Dim reEmailCheck As CheckBox = __BuildControlchkReEmail()
        parser.AddParsedSubObject(reEmailCheck)
        ' Non-breaking spaces keep the five check boxes apart on one line.
        parser.AddParsedSubObject(New LiteralControl("&nbsp;"))
        Dim activeEmailCheck As CheckBox = __BuildControlchkActiveEmail()
        parser.AddParsedSubObject(activeEmailCheck)
        parser.AddParsedSubObject(New LiteralControl("&nbsp;"))
        Dim codeOnRegisterCheck As CheckBox = __BuildControlchkRequireCodeWhenRegister()
        parser.AddParsedSubObject(codeOnRegisterCheck)
        parser.AddParsedSubObject(New LiteralControl("&nbsp;"))
        Dim codeOnLoginCheck As CheckBox = __BuildControlchkRequireCodeWhenLogin()
        parser.AddParsedSubObject(codeOnLoginCheck)
        parser.AddParsedSubObject(New LiteralControl("&nbsp;"))
        Dim enableAskingCheck As CheckBox = __BuildControlchkEnableAsking()
        parser.AddParsedSubObject(enableAskingCheck)
        parser.AddParsedSubObject(New LiteralControl("&nbsp;" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    密码最小长度" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim passwordLengthBox As Tordevik.Control.TextBox = __BuildControltxtPasswordLenth()
        parser.AddParsedSubObject(passwordLengthBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim passwordLengthTip As HtmlGenericControl = __BuildControltxtPasswordLenthTip()
        parser.AddParsedSubObject(passwordLengthTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim passwordLengthValidator As ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(passwordLengthValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    存储密码的格式" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim passwordTypeList As DropDownList = __BuildControldrpPasswordType()
        parser.AddParsedSubObject(passwordTypeList)
        ' Literal label "password encryption method" placed between the two password drop-downs in
        ' the same cell.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    &nbsp;&nbsp;密码加密方式" & vbCrLf & "                    "))
        Dim passwordFormatList As DropDownList = __BuildControldrpPasswordFormat()
        parser.AddParsedSubObject(passwordFormatList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    用户注册协议" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim agreementBox As Tordevik.Control.TextBox = __BuildControltxtAgreement()
        parser.AddParsedSubObject(agreementBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    激活邮件标题" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim emailTitleBox As Tordevik.Control.TextBox = __BuildControltxtEmailTitle()
        parser.AddParsedSubObject(emailTitleBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    激活邮件内容模板" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim emailContentBox As Tordevik.Control.TextBox = __BuildControltxtEmailContent()
        parser.AddParsedSubObject(emailContentBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim emailParamsDiv As HtmlGenericControl = __BuildControlDiv1()
        parser.AddParsedSubObject(emailParamsDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    找回密码邮件标题" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim forgetTitleBox As Tordevik.Control.TextBox = __BuildControlTextBoxForgetPaswordTitle()
        parser.AddParsedSubObject(forgetTitleBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    找回密码邮件内容模板" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim forgetBodyBox As Tordevik.Control.TextBox = __BuildControlTextBoxForgetPaswordBody()
        parser.AddParsedSubObject(forgetBodyBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim forgetParamsDiv As HtmlGenericControl = __BuildControlDiv2()
        parser.AddParsedSubObject(forgetParamsDiv)
        ' Closes the settings table and opens the submit wrapper that holds the two buttons.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
        Dim saveButton As Tordevik.Control.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
        ' The summary is added after the buttons and outside the wrapper, so its output follows
        ' the form in the page.
        Dim summary As ValidatorSummary = __BuildControlsumSiteSetting()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_settings_registersetting_aspx)
        ' Relative path, resolved from this page's folder to ~/admin/form.master, the same file
        ' listed in the dependencies.
        __ctrl.MasterPageFile = "../form.master"
        ' Culture is initialized before any content builder is registered, so the templates are
        ' set up under the request's culture.
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        ' Two line-break literals are the page's only direct children; with a master page, all
        ' visible content comes from the two templates.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1910365465
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
