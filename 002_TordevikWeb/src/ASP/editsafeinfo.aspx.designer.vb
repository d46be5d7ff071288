Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
    Public Class admin_profile_editsafeinfo_aspx
        Inherits Global.Tordevik.Web.Manage.profile.editsafeinfo
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/profile/editsafeinfo.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/profile/editsafeinfo.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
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

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(366601, 428, False))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPassword() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtPassword = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPassword"
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.Password
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPasswordTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            txtPasswordTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtPasswordTip"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As Global.Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputStringClientValidator()
            validator.ErrorMessage = "请填写正确的密码"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control3()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer2() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim ctrl As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ValidatorContainer2"
            ctrl.ContainerId = "summary1"
            ctrl.Description = "密码"
            ctrl.ControlToValidate = "txtPassword"
            __BuildControl__control2(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtRePassword() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtRePassword = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtRePassword"
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.Password
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtRePasswordTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            txtRePasswordTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtRePasswordTip"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As Global.Tordevik.Control.Validator.CompareClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.CompareClientValidator()
            validator.DestinationId = "txtPassword"
            validator.ErrorMessage = "请填写正确的确认密码"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.CompareClientValidator = __BuildControl__control5()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer3() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim ctrl As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer3 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ValidatorContainer3"
            ctrl.ContainerId = "summary1"
            ctrl.Description = "确认密码"
            ctrl.ControlToValidate = "txtRePassword"
            __BuildControl__control4(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSafeEmail() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtSafeEmail = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtSafeEmail"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSafeEmailTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            txtSafeEmailTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtSafeEmailTip"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As Global.Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputStringClientValidator()
            validator.Regex = "^[a-zA-Z0-9_\\-]{1,}@[a-zA-Z0-9_\\-]{1,}\\.[a-zA-Z0-9_\\-.]{1,}$"
            validator.ErrorMessage = "请填写正确的安全电子邮箱"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control7()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer5() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim ctrl As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer5 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ValidatorContainer5"
            ctrl.ContainerId = "summary1"
            ctrl.Description = "安全电子邮箱"
            ctrl.ControlToValidate = "txtSafeEmail"
            __BuildControl__control6(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPasswordQuestion() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtPasswordQuestion = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPasswordQuestion"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPasswordQuestionTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            txtPasswordQuestionTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtPasswordQuestionTip"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As Global.Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputStringClientValidator()
            validator.ErrorMessage = "请填写正确的密码问题"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control9()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer6() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim ctrl As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer6 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ValidatorContainer6"
            ctrl.ContainerId = "summary1"
            ctrl.Description = "密码问题"
            ctrl.ControlToValidate = "txtPasswordQuestion"
            __BuildControl__control8(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPasswordAnswer() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtPasswordAnswer = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPasswordAnswer"
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.Password
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPasswordAnswerTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            txtPasswordAnswerTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtPasswordAnswerTip"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As Global.Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputStringClientValidator()
            validator.ErrorMessage = "请填写正确的密码答案"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control11()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer7() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim ctrl As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer7 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ValidatorContainer7"
            ctrl.ContainerId = "summary1"
            ctrl.Description = "密码答案"
            ctrl.ControlToValidate = "txtPasswordAnswer"
            __BuildControl__control10(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnOk() As Global.Tordevik.Control.Button
            Dim ctrl As New Global.Tordevik.Control.Button()
            btnOk = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnOk"
            ctrl.Text = "提 交"
            ctrl.EnableClientValidate = True
            RemoveHandler ctrl.Click, AddressOf MyBase.btnOk_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnOk_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnBack() As System.Web.UI.WebControls.Button
            Dim ctrl As New System.Web.UI.WebControls.Button()
            btnBack = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnBack"
            ctrl.Text = "返 回"
            RemoveHandler ctrl.Click, AddressOf MyBase.btnBack_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnBack_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlsummary1() As Global.Tordevik.Control.Validator.ValidatorSummary
            Dim ctrl As New Global.Tordevik.Control.Validator.ValidatorSummary()
            summary1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "summary1"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(367029, 307, False))
            Dim passwordBox As System.Web.UI.WebControls.TextBox = __BuildControltxtPassword()
            parser.AddParsedSubObject(passwordBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim passwordTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtPasswordTip()
            parser.AddParsedSubObject(passwordTip)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim passwordContainer As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer2()
            parser.AddParsedSubObject(passwordContainer)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    确认密码" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim rePasswordBox As System.Web.UI.WebControls.TextBox = __BuildControltxtRePassword()
            parser.AddParsedSubObject(rePasswordBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim rePasswordTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtRePasswordTip()
            parser.AddParsedSubObject(rePasswordTip)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim rePasswordContainer As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer3()
            parser.AddParsedSubObject(rePasswordContainer)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    安全电子邮箱" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim safeEmailBox As System.Web.UI.WebControls.TextBox = __BuildControltxtSafeEmail()
            parser.AddParsedSubObject(safeEmailBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim safeEmailTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtSafeEmailTip()
            parser.AddParsedSubObject(safeEmailTip)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim safeEmailContainer As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer5()
            parser.AddParsedSubObject(safeEmailContainer)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    密码问题" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim questionBox As System.Web.UI.WebControls.TextBox = __BuildControltxtPasswordQuestion()
            parser.AddParsedSubObject(questionBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim questionTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtPasswordQuestionTip()
            parser.AddParsedSubObject(questionTip)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim questionContainer As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer6()
            parser.AddParsedSubObject(questionContainer)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    密码答案" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim answerBox As System.Web.UI.WebControls.TextBox = __BuildControltxtPasswordAnswer()
            parser.AddParsedSubObject(answerBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim answerTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtPasswordAnswerTip()
            parser.AddParsedSubObject(answerTip)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim answerContainer As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer7()
            parser.AddParsedSubObject(answerContainer)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""center"" colspan=""3"">" & vbCrLf & "                    "))
            Dim okButton As Global.Tordevik.Control.Button = __BuildControlbtnOk()
            parser.AddParsedSubObject(okButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    &nbsp;" & vbCrLf & "                    "))
            Dim backButton As System.Web.UI.WebControls.Button = __BuildControlbtnBack()
            parser.AddParsedSubObject(backButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf & "    "))
            Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = __BuildControlsummary1()
            parser.AddParsedSubObject(summary)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_profile_editsafeinfo_aspx)
            __ctrl.MasterPageFile = "../form.master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -449908202
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
