Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_login_aspx
    Inherits Global.Tordevik.Web.Manage.login
    Implements Global.System.Web.SessionState.IRequiresSessionState, Global.System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/login.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies() As String = New String(0) {}
            dependencies(0) = "~/admin/login.aspx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile 属性。
    '''</summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile,Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance 属性。
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlusername() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        Me.username = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "username"
        ctrl.TabIndex = 1
        ctrl.CssClass = "input_login"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlRequiredFieldValidator1() As Global.System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As Global.System.Web.UI.WebControls.RequiredFieldValidator = New Global.System.Web.UI.WebControls.RequiredFieldValidator()
        Me.RequiredFieldValidator1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator1"
        ctrl.ErrorMessage = "用户名不能为空"
        ctrl.ControlToValidate = "username"
        ctrl.Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlpassword() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        Me.password = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "password"
        ctrl.TabIndex = 2
        ctrl.CssClass = "input_login"
        ctrl.TextMode = Global.System.Web.UI.WebControls.TextBoxMode.Password
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlRequiredFieldValidator2() As Global.System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As Global.System.Web.UI.WebControls.RequiredFieldValidator = New Global.System.Web.UI.WebControls.RequiredFieldValidator()
        Me.RequiredFieldValidator2 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator2"
        ctrl.ErrorMessage = "密码不能为空"
        ctrl.ControlToValidate = "password"
        ctrl.Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlcode() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        Me.code = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "code"
        ctrl.TabIndex = 3
        ctrl.CssClass = "input_yzm"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlRequiredFieldValidator3() As Global.System.Web.UI.WebControls.RequiredFieldValidator
        Dim ctrl As Global.System.Web.UI.WebControls.RequiredFieldValidator = New Global.System.Web.UI.WebControls.RequiredFieldValidator()
        Me.RequiredFieldValidator3 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RequiredFieldValidator3"
        ctrl.ErrorMessage = "验证码不能为空"
        ctrl.ControlToValidate = "code"
        ctrl.Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlsubmit() As Global.System.Web.UI.WebControls.ImageButton
        Dim ctrl As Global.System.Web.UI.WebControls.ImageButton = New Global.System.Web.UI.WebControls.ImageButton()
        Me.submit = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "submit"
        ctrl.TabIndex = 4
        ctrl.ImageUrl = "images/login.png"
        RemoveHandler ctrl.Click, AddressOf MyBase.submit_Click
        AddHandler ctrl.Click, AddressOf MyBase.submit_Click
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCustomValidator1() As Global.System.Web.UI.WebControls.CustomValidator
        Dim ctrl As Global.System.Web.UI.WebControls.CustomValidator = New Global.System.Web.UI.WebControls.CustomValidator()
        Me.CustomValidator1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "CustomValidator1"
        ctrl.ErrorMessage = "验证码不正确"
        ctrl.ControlToValidate = "code"
        ctrl.Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        RemoveHandler ctrl.ServerValidate, AddressOf MyBase.CustomValidator1_ServerValidate
        AddHandler ctrl.ServerValidate, AddressOf MyBase.CustomValidator1_ServerValidate
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlCustomValidator2() As Global.System.Web.UI.WebControls.CustomValidator
        Dim ctrl As Global.System.Web.UI.WebControls.CustomValidator = New Global.System.Web.UI.WebControls.CustomValidator()
        Me.CustomValidator2 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "CustomValidator2"
        ctrl.ControlToValidate = "username"
        ctrl.Display = Global.System.Web.UI.WebControls.ValidatorDisplay.Dynamic
        ctrl.ErrorMessage = "用户名或密码不正确"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlloginForm() As Global.System.Web.UI.HtmlControls.HtmlForm
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlForm = New Global.System.Web.UI.HtmlControls.HtmlForm()
        Me.loginForm = ctrl
        ctrl.Method = "post"
        ctrl.ID = "loginForm"
        ctrl.Name = "loginForm"
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        <div>" & vbCrLf & "            <img src=""images/title.png"" /></div>" & vbCrLf & "        <ul class=""login2"">" & vbCrLf & "            <li class=""l2_input"">用户名："))
        Dim usernameBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControlusername()
        parser.AddParsedSubObject(usernameBox)
        Dim usernameRequired As Global.System.Web.UI.WebControls.RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator1()
        parser.AddParsedSubObject(usernameRequired)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            </li>" & vbCrLf & "            <li class=""l2_input"">密&#12288;码："))
        Dim passwordBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControlpassword()
        parser.AddParsedSubObject(passwordBox)
        Dim passwordRequired As Global.System.Web.UI.WebControls.RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator2()
        parser.AddParsedSubObject(passwordRequired)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            </li>" & vbCrLf & "            <li class=""l2_input"">验证码："))
        Dim codeBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControlcode()
        parser.AddParsedSubObject(codeBox)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("<a" & vbCrLf & "                href=""#"" onclick=""changeCode() ;"">换一个</a><img src=""antibot.ashx"" id=""imgcode"" style=""display: none;" & vbCrLf & "                    cursor: pointer;"" border=""0"" />"))
        Dim codeRequired As Global.System.Web.UI.WebControls.RequiredFieldValidator = Me.__BuildControlRequiredFieldValidator3()
        parser.AddParsedSubObject(codeRequired)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            </li>" & vbCrLf & "            <li class=""l2_input  "">" & vbCrLf & "                "))
        Dim submitButton As Global.System.Web.UI.WebControls.ImageButton = Me.__BuildControlsubmit()
        parser.AddParsedSubObject(submitButton)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                "))
        Dim codeValidator As Global.System.Web.UI.WebControls.CustomValidator = Me.__BuildControlCustomValidator1()
        parser.AddParsedSubObject(codeValidator)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                "))
        Dim loginValidator As Global.System.Web.UI.WebControls.CustomValidator = Me.__BuildControlCustomValidator2()
        parser.AddParsedSubObject(loginValidator)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(378976, 1296, False))
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlTree(ByVal __ctrl As admin_login_aspx)
        Me.InitializeCulture()
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(380272, 491, False))
        Dim form As Global.System.Web.UI.HtmlControls.HtmlForm = Me.__BuildControlloginForm()
        parser.AddParsedSubObject(form)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return -119257211
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
