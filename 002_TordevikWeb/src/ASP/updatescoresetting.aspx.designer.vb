Imports Tordevik.Web
Namespace Global.ASP
    Public Class admin_settings_updatescoresetting_aspx
        Inherits Global.Tordevik.Web.Manage.Settings.updatescoresetting
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Settings/updatescoresetting.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/Settings/updatescoresetting.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt;<a href=""scoressetting.aspx"">用户积分参数设置</a>&gt;设置积分" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllabType() As System.Web.UI.WebControls.Literal
            Dim control As New System.Web.UI.WebControls.Literal()
            labType = control
            control.TemplateControl = Me
            control.ID = "labType"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtName() As Global.Tordevik.Control.TextBox
            Dim control As New Global.Tordevik.Control.TextBox()
            txtName = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "txtName"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtNameTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim control As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            txtNameTip = control
            control.TemplateControl = Me
            control.ID = "txtNameTip"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As Global.Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputStringClientValidator()
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control3()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer5() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer5 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.Nullable = True
            container.ID = "ValidatorContainer5"
            container.Description = "请填写积分名称，例如：" & ChrW(8220) & "金币、银元" & ChrW(8221) & "等。"
            container.ControlToValidate = "txtName"
            container.ContainerId = "sumSiteSetting"
            __BuildControl__control2(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtUnit() As Global.Tordevik.Control.TextBox
            Dim control As New Global.Tordevik.Control.TextBox()
            txtUnit = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "txtUnit"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtUnitTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim control As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            txtUnitTip = control
            control.TemplateControl = Me
            control.ID = "txtUnitTip"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As Global.Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputStringClientValidator()
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control5()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer19() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer19 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.Nullable = True
            container.ID = "ValidatorContainer19"
            container.Description = "请填写积分单位，例如：" & ChrW(8220) & "枚、分" & ChrW(8221)
            container.ControlToValidate = "txtUnit"
            container.ContainerId = "sumSiteSetting"
            __BuildControl__control4(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtRate() As Global.Tordevik.Control.TextBox
            Dim control As New Global.Tordevik.Control.TextBox()
            txtRate = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "txtRate"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtRateTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim control As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            txtRateTip = control
            control.TemplateControl = Me
            control.ID = "txtRateTip"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As Global.Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputStringClientValidator()
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control7()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer1() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer1 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.Nullable = True
            container.ID = "ValidatorContainer1"
            container.Description = "例如：填写" & ChrW(8220) & "2" & ChrW(8221) & "，表示如果有8分该类型积分，则换算为标准单位分值就为4(由8/2得出)。"
            container.ControlToValidate = "txtRate"
            container.ContainerId = "sumSiteSetting"
            __BuildControl__control6(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtStart() As Global.Tordevik.Control.TextBox
            Dim control As New Global.Tordevik.Control.TextBox()
            txtStart = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "txtStart"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtStartTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim control As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            txtStartTip = control
            control.TemplateControl = Me
            control.ID = "txtStartTip"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As Global.Tordevik.Control.Validator.InputNumberClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputNumberClientValidator()
            validator.ErrorMessage = "初始积分只能为正整数。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control9()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer2() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer2 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.Nullable = True
            container.ID = "ValidatorContainer2"
            container.Description = "请填写初始积分，例如：" & ChrW(8220) & "20" & ChrW(8221) & "，表示一个新用户注册成功登陆后帐户里就会有20积分。"
            container.ControlToValidate = "txtStart"
            container.ContainerId = "sumSiteSetting"
            __BuildControl__control8(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtComment() As Global.Tordevik.Control.TextBox
            Dim control As New Global.Tordevik.Control.TextBox()
            txtComment = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "txtComment"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtCommentTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim control As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            txtCommentTip = control
            control.TemplateControl = Me
            control.ID = "txtCommentTip"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As Global.Tordevik.Control.Validator.InputNumberClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputNumberClientValidator()
            validator.ErrorMessage = "发表评论加分值只能为正整数。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control11()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer3() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer3 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.Nullable = True
            container.ID = "ValidatorContainer3"
            container.Description = "请填写发表评论加分值，例如：" & ChrW(8220) & "20" & ChrW(8221) & "，表示用户每发表一个评论积分加20。"
            container.ControlToValidate = "txtComment"
            container.ContainerId = "sumSiteSetting"
            __BuildControl__control10(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtContribute() As Global.Tordevik.Control.TextBox
            Dim control As New Global.Tordevik.Control.TextBox()
            txtContribute = control
            control.TemplateControl = Me
            control.ApplyStyleSheetSkin(Me)
            control.ID = "txtContribute"
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtContributeTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim control As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            txtContributeTip = control
            control.TemplateControl = Me
            control.ID = "txtContributeTip"
            Dim parser As System.Web.UI.IParserAccessor = control
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
            Return control
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As Global.Tordevik.Control.Validator.InputNumberClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputNumberClientValidator()
            validator.ErrorMessage = "发表投稿加分值只能为正整数。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control13()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer4() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer4 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.Nullable = True
            container.ID = "ValidatorContainer4"
            container.Description = "请填写发表投稿加分值，例如：" & ChrW(8220) & "20" & ChrW(8221) & "，表示用户每投稿一次积分加20。"
            container.ControlToValidate = "txtContribute"
            container.ContainerId = "sumSiteSetting"
            __BuildControl__control12(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Global.Tordevik.Control.Button
            Dim button As New Global.Tordevik.Control.Button()
            btnSave = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnSave"
            button.EnableClientValidate = True
            button.Text = "提 交"
            RemoveHandler button.Click, AddressOf MyBase.btnSave_Click
            AddHandler button.Click, AddressOf MyBase.btnSave_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnBack() As Global.Tordevik.Control.Button
            Dim button As New Global.Tordevik.Control.Button()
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

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlsumSiteSetting() As Global.Tordevik.Control.Validator.ValidatorSummary
            Dim summary As New Global.Tordevik.Control.Validator.ValidatorSummary()
            sumSiteSetting = summary
            summary.TemplateControl = Me
            summary.ApplyStyleSheetSkin(Me)
            summary.ID = "sumSiteSetting"
            Return summary
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(435889, 431, False))
            Dim typeLiteral As System.Web.UI.WebControls.Literal = __BuildControllabType()
            parser.AddParsedSubObject(typeLiteral)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    积分名称：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim nameBox As Global.Tordevik.Control.TextBox = __BuildControltxtName()
            parser.AddParsedSubObject(nameBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim nameTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtNameTip()
            parser.AddParsedSubObject(nameTip)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim nameValidator As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer5()
            parser.AddParsedSubObject(nameValidator)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    积分单位：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim unitBox As Global.Tordevik.Control.TextBox = __BuildControltxtUnit()
            parser.AddParsedSubObject(unitBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim unitTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtUnitTip()
            parser.AddParsedSubObject(unitTip)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim unitValidator As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer19()
            parser.AddParsedSubObject(unitValidator)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    兑换比率：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim rateBox As Global.Tordevik.Control.TextBox = __BuildControltxtRate()
            parser.AddParsedSubObject(rateBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim rateTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtRateTip()
            parser.AddParsedSubObject(rateTip)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim rateValidator As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
            parser.AddParsedSubObject(rateValidator)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    初始积分：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim startBox As Global.Tordevik.Control.TextBox = __BuildControltxtStart()
            parser.AddParsedSubObject(startBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim startTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtStartTip()
            parser.AddParsedSubObject(startTip)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim startValidator As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer2()
            parser.AddParsedSubObject(startValidator)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(436320, 273, False))
            Dim commentBox As Global.Tordevik.Control.TextBox = __BuildControltxtComment()
            parser.AddParsedSubObject(commentBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
            Dim commentTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtCommentTip()
            parser.AddParsedSubObject(commentTip)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
            Dim commentValidator As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer3()
            parser.AddParsedSubObject(commentValidator)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(436593, 309, False))
            Dim contributeBox As Global.Tordevik.Control.TextBox = __BuildControltxtContribute()
            parser.AddParsedSubObject(contributeBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                     " & vbCrLf & "                            "))
            Dim contributeTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtContributeTip()
            parser.AddParsedSubObject(contributeTip)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
            Dim contributeValidator As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer4()
            parser.AddParsedSubObject(contributeValidator)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
            Dim saveButton As Global.Tordevik.Control.Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
            Dim backButton As Global.Tordevik.Control.Button = __BuildControlbtnBack()
            parser.AddParsedSubObject(backButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
            Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumSiteSetting()
            parser.AddParsedSubObject(summary)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_settings_updatescoresetting_aspx)
            __ctrl.MasterPageFile = "../form.master"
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
            Return 1735935099
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
