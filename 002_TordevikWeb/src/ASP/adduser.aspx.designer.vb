Imports Tordevik.Web
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports Tordevik.Control.Validator

Namespace Global.ASP
    Public Class admin_users_adduser_aspx
        Inherits Tordevik.Web.Manage.Users.adduser
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Users/adduser.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/Users/adduser.aspx"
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

        Protected ReadOnly Property ApplicationInstance() As HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt;<a href=""list.aspx"">用户管理</a> &gt; 新增用户" & vbCrLf & "    </div>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtUserName() As Tordevik.Control.TextBox
            Dim textBox As New Tordevik.Control.TextBox()
            txtUserName = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtUserName"
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtUserNameTip() As HtmlGenericControl
            Dim tip As New HtmlGenericControl("span")
            txtUserNameTip = tip
            tip.TemplateControl = Me
            tip.ID = "txtUserNameTip"
            Return tip
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As InputStringClientValidator
            Dim validator As New InputStringClientValidator()
            validator.ErrorMessage = "用户名不能为空。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As AjaxClientValidator
            Dim validator As New AjaxClientValidator()
            validator.ErrorMessage = "用户名已被占用"
            validator.Url = "../service/user.asmx/CheckUsernameIsExists"
            validator.Callback = "func"
            validator.BeforeAjaxCall = "beforeAjaxCall"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ClientValidatorCollection)
            Dim inputValidator As InputStringClientValidator = __BuildControl__control3()
            __ctrl.Add(inputValidator)
            Dim ajaxValidator As AjaxClientValidator = __BuildControl__control4()
            __ctrl.Add(ajaxValidator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer1() As ValidatorContainer
            Dim container As New ValidatorContainer()
            ValidatorContainer1 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer1"
            container.ContainerId = "summary1"
            container.Nullable = False
            container.ControlToValidate = "txtUserName"
            __BuildControl__control2(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPassword() As TextBox
            Dim textBox As New TextBox()
            txtPassword = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtPassword"
            textBox.TextMode = TextBoxMode.Password
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPasswordTip() As HtmlGenericControl
            Dim tip As New HtmlGenericControl("span")
            txtPasswordTip = tip
            tip.TemplateControl = Me
            tip.ID = "txtPasswordTip"
            Return tip
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As InputStringClientValidator
            Dim validator As New InputStringClientValidator()
            validator.ErrorMessage = "密码不能为空。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control5(ByVal __ctrl As ClientValidatorCollection)
            Dim inputValidator As InputStringClientValidator = __BuildControl__control6()
            __ctrl.Add(inputValidator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer2() As ValidatorContainer
            Dim container As New ValidatorContainer()
            ValidatorContainer2 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer2"
            container.ContainerId = "summary1"
            container.Nullable = False
            container.Description = "请填写正确的密码"
            container.ControlToValidate = "txtPassword"
            __BuildControl__control5(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtRePassword() As TextBox
            Dim textBox As New TextBox()
            txtRePassword = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtRePassword"
            textBox.TextMode = TextBoxMode.Password
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtRePasswordTip() As HtmlGenericControl
            Dim tip As New HtmlGenericControl("span")
            txtRePasswordTip = tip
            tip.TemplateControl = Me
            tip.ID = "txtRePasswordTip"
            Return tip
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As CompareClientValidator
            Dim validator As New CompareClientValidator()
            validator.DestinationId = "txtPassword"
            validator.ErrorMessage = "请填写正确的确认密码"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal __ctrl As ClientValidatorCollection)
            Dim compareValidator As CompareClientValidator = __BuildControl__control8()
            __ctrl.Add(compareValidator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer3() As ValidatorContainer
            Dim container As New ValidatorContainer()
            ValidatorContainer3 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer3"
            container.ContainerId = "summary1"
            container.Description = "确认密码"
            container.ControlToValidate = "txtRePassword"
            __BuildControl__control7(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtEmail() As TextBox
            Dim textBox As New TextBox()
            txtEmail = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtEmail"
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtEmailTip() As HtmlGenericControl
            Dim tip As New HtmlGenericControl("span")
            txtEmailTip = tip
            tip.TemplateControl = Me
            tip.ID = "txtEmailTip"
            Return tip
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As InputStringClientValidator
            Dim validator As New InputStringClientValidator()
            validator.Regex = "^[a-zA-Z0-9_\\-]{1,}@[a-zA-Z0-9_\\-]{1,}\\.[a-zA-Z0-9_\\-.]{1,}$"
            validator.ErrorMessage = "电子邮箱格式不正确。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As ClientValidatorCollection)
            Dim inputValidator As InputStringClientValidator = __BuildControl__control10()
            __ctrl.Add(inputValidator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer4() As ValidatorContainer
            Dim container As New ValidatorContainer()
            ValidatorContainer4 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer4"
            container.ContainerId = "summary1"
            container.Nullable = True
            container.ControlToValidate = "txtEmail"
            __BuildControl__control9(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSafeEmail() As TextBox
            Dim textBox As New TextBox()
            txtSafeEmail = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtSafeEmail"
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSafeEmailTip() As HtmlGenericControl
            Dim tip As New HtmlGenericControl("span")
            txtSafeEmailTip = tip
            tip.TemplateControl = Me
            tip.ID = "txtSafeEmailTip"
            Return tip
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As InputStringClientValidator
            Dim validator As New InputStringClientValidator()
            validator.Regex = "^[a-zA-Z0-9_\\-]{1,}@[a-zA-Z0-9_\\-]{1,}\\.[a-zA-Z0-9_\\-.]{1,}$"
            validator.ErrorMessage = "电子邮箱格式不正确。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As ClientValidatorCollection)
            Dim inputValidator As InputStringClientValidator = __BuildControl__control12()
            __ctrl.Add(inputValidator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer5() As ValidatorContainer
            Dim container As New ValidatorContainer()
            ValidatorContainer5 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer5"
            container.ContainerId = "summary1"
            container.Nullable = True
            container.ControlToValidate = "txtSafeEmail"
            __BuildControl__control11(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPasswordQuestion() As TextBox
            Dim textBox As New TextBox()
            txtPasswordQuestion = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtPasswordQuestion"
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPasswordAnswer() As TextBox
            Dim textBox As New TextBox()
            txtPasswordAnswer = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtPasswordAnswer"
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As ListItem
            Dim item As New ListItem()
            item.Value = "0"
            item.Selected = True
            item.Text = "是"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As ListItem
            Dim item As New ListItem()
            item.Value = "1"
            item.Text = "否"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(ByVal __ctrl As ListItemCollection)
            Dim yesItem As ListItem = __BuildControl__control14()
            __ctrl.Add(yesItem)
            Dim noItem As ListItem = __BuildControl__control15()
            __ctrl.Add(noItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrblIsApproved() As RadioButtonList
            Dim list As New RadioButtonList()
            rblIsApproved = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "rblIsApproved"
            list.RepeatDirection = RepeatDirection.Horizontal
            list.RepeatLayout = RepeatLayout.Flow
            __BuildControl__control13(list.Items)
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnOk() As Tordevik.Control.Button
            Dim button As New Tordevik.Control.Button()
            btnOk = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnOk"
            button.EnableClientValidate = True
            button.Text = "保 存"
            RemoveHandler button.Click, AddressOf MyBase.btnOk_Click
            AddHandler button.Click, AddressOf MyBase.btnOk_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnBack() As Tordevik.Control.Button
            Dim button As New Tordevik.Control.Button()
            btnBack = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnBack"
            button.Text = "返 回"
            RemoveHandler button.Click, AddressOf MyBase.btnBack_Click
            AddHandler button.Click, AddressOf MyBase.btnBack_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlsummary1() As ValidatorSummary
            Dim summary As New ValidatorSummary()
            summary1 = summary
            summary.TemplateControl = Me
            summary.ApplyStyleSheetSkin(Me)
            summary.ID = "summary1"
            Return summary
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim userNameBox As Tordevik.Control.TextBox = __BuildControltxtUserName()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(userNameBox)
            Dim userNameTip As HtmlGenericControl = __BuildControltxtUserNameTip()
            parser.AddParsedSubObject(userNameTip)
            Dim userNameValidators As ValidatorContainer = __BuildControlValidatorContainer1()
            parser.AddParsedSubObject(userNameValidators)
            Dim passwordBox As TextBox = __BuildControltxtPassword()
            parser.AddParsedSubObject(passwordBox)
            Dim passwordTip As HtmlGenericControl = __BuildControltxtPasswordTip()
            parser.AddParsedSubObject(passwordTip)
            Dim passwordValidators As ValidatorContainer = __BuildControlValidatorContainer2()
            parser.AddParsedSubObject(passwordValidators)
            Dim rePasswordBox As TextBox = __BuildControltxtRePassword()
            parser.AddParsedSubObject(rePasswordBox)
            Dim rePasswordTip As HtmlGenericControl = __BuildControltxtRePasswordTip()
            parser.AddParsedSubObject(rePasswordTip)
            Dim rePasswordValidators As ValidatorContainer = __BuildControlValidatorContainer3()
            parser.AddParsedSubObject(rePasswordValidators)
            Dim emailBox As TextBox = __BuildControltxtEmail()
            parser.AddParsedSubObject(emailBox)
            Dim emailTip As HtmlGenericControl = __BuildControltxtEmailTip()
            parser.AddParsedSubObject(emailTip)
            Dim emailValidators As ValidatorContainer = __BuildControlValidatorContainer4()
            parser.AddParsedSubObject(emailValidators)
            Dim safeEmailBox As TextBox = __BuildControltxtSafeEmail()
            parser.AddParsedSubObject(safeEmailBox)
            Dim safeEmailTip As HtmlGenericControl = __BuildControltxtSafeEmailTip()
            parser.AddParsedSubObject(safeEmailTip)
            Dim safeEmailValidators As ValidatorContainer = __BuildControlValidatorContainer5()
            parser.AddParsedSubObject(safeEmailValidators)
            Dim questionBox As TextBox = __BuildControltxtPasswordQuestion()
            parser.AddParsedSubObject(questionBox)
            Dim answerBox As TextBox = __BuildControltxtPasswordAnswer()
            parser.AddParsedSubObject(answerBox)
            Dim approvedList As RadioButtonList = __BuildControlrblIsApproved()
            parser.AddParsedSubObject(approvedList)
            Dim okButton As Tordevik.Control.Button = __BuildControlbtnOk()
            parser.AddParsedSubObject(okButton)
            Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
            parser.AddParsedSubObject(backButton)
            Dim summary As ValidatorSummary = __BuildControlsummary1()
            parser.AddParsedSubObject(summary)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent2))
        End Sub

        Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            MyBase.WriteUTF8ResourceString(__w, 568092, 303, False)
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(2).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 568395, 286, True)
            __w.Write(txtUserName.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 568681, 635, False)
            parameterContainer.Controls(3).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(4).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(5).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    确认密码" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(6).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(7).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(8).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    电子邮箱" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(9).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(10).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(11).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    安全电子邮箱" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(12).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(13).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(14).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    密码问题" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(15).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    密码答案" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(16).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    是否激活" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(17).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""center"" colspan=""2"" class=""submitWrap"">" & vbCrLf & "                    ")
            parameterContainer.Controls(18).RenderControl(__w)
            __w.Write(vbCrLf & "                    &nbsp;")
            parameterContainer.Controls(19).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf & "    ")
            parameterContainer.Controls(20).RenderControl(__w)
            __w.Write(vbCrLf)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_users_adduser_aspx)
            __ctrl.MasterPageFile = "../form.master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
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
            Return -1737501633
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
