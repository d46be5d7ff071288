Option Strict On
Option Explicit On

Imports Tordevik.Web
Namespace Global.ASP
    Public Class admin_profile_editbaseinfo_aspx
        Inherits Global.Tordevik.Web.Manage.profile.editbaseinfo
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/admin/profile/editbaseinfo.aspx"
            If Not admin_profile_editbaseinfo_aspx.__initialized Then
                admin_profile_editbaseinfo_aspx.__stringResource = Me.ReadStringResource()
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/admin/profile/editbaseinfo.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                admin_profile_editbaseinfo_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                admin_profile_editbaseinfo_aspx.__initialized = True
            End If
        End Sub

        '''<summary>
        '''Profile 属性。
        '''</summary>
        '''<remarks>
        '''自动生成的属性。
        '''</remarks>
        Protected ReadOnly Property Profile As Global.System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
            End Get
        End Property

        '''<summary>
        '''ApplicationInstance 属性。
        '''</summary>
        '''<remarks>
        '''自动生成的属性。
        '''</remarks>
        Protected ReadOnly Property ApplicationInstance As Global.System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(362972, 433, False))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtUserName() As System.Web.UI.WebControls.Label
            Dim label As New System.Web.UI.WebControls.Label()
            Me.txtUserName = label
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "txtUserName"
            label.Text = ""
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtEmail() As System.Web.UI.WebControls.TextBox
            Dim textBox As New System.Web.UI.WebControls.TextBox()
            Me.txtEmail = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtEmail"
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtEmailTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim tip As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            Me.txtEmailTip = tip
            tip.TemplateControl = Me
            tip.ID = "txtEmailTip"
            Dim parser As System.Web.UI.IParserAccessor = tip
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Return tip
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlEmailRegexValidator() As Global.Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputStringClientValidator()
            validator.Regex = "^[a-zA-Z0-9_\\-]{1,}@[a-zA-Z0-9_\\-]{1,}\\.[a-zA-Z0-9_\\-.]{1,}$"
            validator.ErrorMessage = "请填写正确的安全电子邮箱"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlEmailValidators(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControlEmailRegexValidator()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer5() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
            Me.ValidatorContainer5 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer5"
            container.ContainerId = "summary1"
            container.Description = "安全电子邮箱"
            container.ControlToValidate = "txtEmail"
            Me.__BuildControlEmailValidators(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlApprovedYesItem() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Value = "0"
            item.Text = "是"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlApprovedNoItem() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Value = "1"
            item.Text = "否"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlApprovedItems(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim yesItem As System.Web.UI.WebControls.ListItem = Me.__BuildControlApprovedYesItem()
            __ctrl.Add(yesItem)
            Dim noItem As System.Web.UI.WebControls.ListItem = Me.__BuildControlApprovedNoItem()
            __ctrl.Add(noItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrblIsApproved() As System.Web.UI.WebControls.RadioButtonList
            Dim list As New System.Web.UI.WebControls.RadioButtonList()
            Me.rblIsApproved = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "rblIsApproved"
            list.Width = New System.Web.UI.WebControls.Unit(150.0R, System.Web.UI.WebControls.UnitType.Pixel)
            list.RepeatDirection = System.Web.UI.WebControls.RepeatDirection.Horizontal
            list.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
            Me.__BuildControlApprovedItems(list.Items)
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLockedOutYesItem() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Value = "0"
            item.Text = "是"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLockedOutNoItem() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Value = "1"
            item.Text = "否"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlLockedOutItems(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim yesItem As System.Web.UI.WebControls.ListItem = Me.__BuildControlLockedOutYesItem()
            __ctrl.Add(yesItem)
            Dim noItem As System.Web.UI.WebControls.ListItem = Me.__BuildControlLockedOutNoItem()
            __ctrl.Add(noItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrblIsLockedOut() As System.Web.UI.WebControls.RadioButtonList
            Dim list As New System.Web.UI.WebControls.RadioButtonList()
            Me.rblIsLockedOut = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "rblIsLockedOut"
            list.Width = New System.Web.UI.WebControls.Unit(150.0R, System.Web.UI.WebControls.UnitType.Pixel)
            list.RepeatDirection = System.Web.UI.WebControls.RepeatDirection.Horizontal
            list.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
            Me.__BuildControlLockedOutItems(list.Items)
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnOk() As Global.Tordevik.Control.Button
            Dim button As New Global.Tordevik.Control.Button()
            Me.btnOk = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnOk"
            button.Text = "提 交"
            button.EnableClientValidate = True
            RemoveHandler button.Click, AddressOf MyBase.btnOk_Click
            AddHandler button.Click, AddressOf MyBase.btnOk_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnBack() As System.Web.UI.WebControls.Button
            Dim button As New System.Web.UI.WebControls.Button()
            Me.btnBack = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnBack"
            button.Text = "返 回"
            RemoveHandler button.Click, AddressOf MyBase.btnBack_Click
            AddHandler button.Click, AddressOf MyBase.btnBack_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlsummary1() As Global.Tordevik.Control.Validator.ValidatorSummary
            Dim summary As New Global.Tordevik.Control.Validator.ValidatorSummary()
            Me.summary1 = summary
            summary.TemplateControl = Me
            summary.ApplyStyleSheetSkin(Me)
            summary.ID = "summary1"
            Return summary
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(363405, 335, False))
            Dim userNameLabel As System.Web.UI.WebControls.Label = Me.__BuildControltxtUserName()
            parser.AddParsedSubObject(userNameLabel)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>              " & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    电子邮箱" & vbCrLf & "                </td>" & vbCrLf & "                <td style=""width: 30%"">" & vbCrLf & "                    "))
            Dim emailTextBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtEmail()
            parser.AddParsedSubObject(emailTextBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                  "))
            Dim emailTip As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtEmailTip()
            parser.AddParsedSubObject(emailTip)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim validatorContainer As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer5()
            parser.AddParsedSubObject(validatorContainer)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    是否激活" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim approvedList As System.Web.UI.WebControls.RadioButtonList = Me.__BuildControlrblIsApproved()
            parser.AddParsedSubObject(approvedList)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(363740, 405, False))
            Dim lockedOutList As System.Web.UI.WebControls.RadioButtonList = Me.__BuildControlrblIsLockedOut()
            parser.AddParsedSubObject(lockedOutList)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(364145, 312, False))
            Dim okButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnOk()
            parser.AddParsedSubObject(okButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("&nbsp;" & vbCrLf & "                    "))
            Dim backButton As System.Web.UI.WebControls.Button = Me.__BuildControlbtnBack()
            parser.AddParsedSubObject(backButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf & "    "))
            Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsummary1()
            parser.AddParsedSubObject(summary)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_profile_editbaseinfo_aspx)
            __ctrl.MasterPageFile = "../form.master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            Me.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(admin_profile_editbaseinfo_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(admin_profile_editbaseinfo_aspx.__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 641037065
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
