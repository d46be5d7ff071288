Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Public Class admin_pointcard_cardcreatbatch_aspx
    Inherits Tordevik.Web.Manage.PointCard.addcardtypebatch
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/PointCard/cardcreatbatch.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/PointCard/cardcreatbatch.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected Shadows ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;<a href=""cardlist.aspx"">点卡管理</a> &gt; 批量新增点卡" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldrpCardType() As DropDownList
        Dim ctrl As New DropDownList()
        drpCardType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpCardType"
        ctrl.DataTextField = "CardTypeName"
        ctrl.DataValueField = "CardTypeId"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldrpScoreType() As DropDownList
        Dim ctrl As New DropDownList()
        drpScoreType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpScoreType"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtMoney() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        txtMoney = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtMoney"
        ctrl.MaxLength = 50
        ctrl.Text = "10"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtMoneyTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        txtMoneyTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtMoneyTip"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As New Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "出售金额不能为空，只能为大于等于0的数字。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer3() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer3 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Nullable = False
        ctrl.ID = "ValidatorContainer3"
        ctrl.ControlToValidate = "txtMoney"
        ctrl.ContainerId = "sumSiteSetting"
        __BuildControl__control2(ctrl.Validators)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPoint() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        txtPoint = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPoint"
        ctrl.MaxLength = 50
        ctrl.Text = "100"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPointTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        txtPointTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtPointTip"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As New Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "充值点数不能为空，只能为大于等于0的数字。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control5()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer4() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer4 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Nullable = False
        ctrl.ID = "ValidatorContainer4"
        ctrl.ControlToValidate = "txtPoint"
        ctrl.ContainerId = "sumSiteSetting"
        __BuildControl__control4(ctrl.Validators)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Selected = True
        item.Text = "是"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "否"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As ListItemCollection)
        Dim yesItem As ListItem = __BuildControl__control7()
        __ctrl.Add(yesItem)
        Dim noItem As ListItem = __BuildControl__control8()
        __ctrl.Add(noItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlradBtnLstIsLock() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        radBtnLstIsLock = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "radBtnLstIsLock"
        ctrl.RepeatColumns = 2
        ctrl.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control6(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtExpireDate() As TextBox
        Dim ctrl As New TextBox()
        txtExpireDate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtExpireDate"
        ctrl.Width = New Unit(160.0R, UnitType.Pixel)
        ctrl.CssClass = "Wdate"
        CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "WdatePicker({isShowClear:false,readOnly:true,dateFmt:'yyyy-MM-dd HH:mm:ss'})")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPwdCount() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        txtPwdCount = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPwdCount"
        ctrl.MaxLength = 50
        ctrl.Text = "13"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPwdCountTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        txtPwdCountTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtPwdCountTip"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As New Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "生成密码位数不能为空，只能为大于0的数字。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control10()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Nullable = False
        ctrl.ID = "ValidatorContainer1"
        ctrl.ControlToValidate = "txtPwdCount"
        ctrl.ContainerId = "sumSiteSetting"
        __BuildControl__control9(ctrl.Validators)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlradBtnGuid() As RadioButton
        Dim ctrl As New RadioButton()
        radBtnGuid = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Checked = True
        ctrl.ID = "radBtnGuid"
        ctrl.GroupName = "creatGuid"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPrefix() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        txtPrefix = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPrefix"
        ctrl.MaxLength = 50
        ctrl.Width = New Unit(50.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSuffix() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        txtSuffix = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtSuffix"
        ctrl.MaxLength = 50
        ctrl.Width = New Unit(50.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtInitialValue() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        txtInitialValue = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtInitialValue"
        ctrl.MaxLength = 50
        ctrl.Text = "1"
        ctrl.Width = New Unit(50.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtCardCount() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        txtCardCount = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtCardCount"
        ctrl.MaxLength = 50
        ctrl.Text = "100"
        ctrl.Width = New Unit(50.0R, UnitType.Pixel)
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
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlradBtnGuidRule() As RadioButton
        Dim ctrl As New RadioButton()
        radBtnGuidRule = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "radBtnGuidRule"
        ctrl.GroupName = "creatGuid"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtGuid() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        txtGuid = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtGuid"
        ctrl.MaxLength = 50
        ctrl.Width = New Unit(457.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDiv1() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        Div1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "Div1"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "msgNone")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(575808, 573, False))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As ListItem
        Dim item As New ListItem()
        item.Selected = True
        item.Text = "是"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As ListItem
        Dim item As New ListItem()
        item.Text = "否"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As ListItemCollection)
        Dim yesItem As ListItem = __BuildControl__control12()
        __ctrl.Add(yesItem)
        Dim noItem As ListItem = __BuildControl__control13()
        __ctrl.Add(noItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlradBtnIsFillBlankSpaceWithZero() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        radBtnIsFillBlankSpaceWithZero = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "radBtnIsFillBlankSpaceWithZero"
        ctrl.RepeatColumns = 2
        ctrl.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control11(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlSpan1() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        Span1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "Span1"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "msgNone")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("选择使用0补足则在如生成1~100的卡号时生成为001~100,否则则声称为1~100"))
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
    Private Function __BuildControlsumSiteSetting() As Tordevik.Control.Validator.ValidatorSummary
        Dim ctrl As New Tordevik.Control.Validator.ValidatorSummary()
        sumSiteSetting = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "sumSiteSetting"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(576381, 283, False))
        Dim cardTypeList As DropDownList = __BuildControldrpCardType()
        parser.AddParsedSubObject(cardTypeList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    &nbsp;&nbsp;充值对应积分类型" & vbCrLf & "                    "))
        Dim scoreTypeList As DropDownList = __BuildControldrpScoreType()
        parser.AddParsedSubObject(scoreTypeList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""20%"" class=""textright"">" & vbCrLf & "                    出售金额" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim moneyBox As Tordevik.Control.TextBox = __BuildControltxtMoney()
        parser.AddParsedSubObject(moneyBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim moneyTip As HtmlGenericControl = __BuildControltxtMoneyTip()
        parser.AddParsedSubObject(moneyTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim moneyValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer3()
        parser.AddParsedSubObject(moneyValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""20%"" class=""textright"">" & vbCrLf & "                    充值点数" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim pointBox As Tordevik.Control.TextBox = __BuildControltxtPoint()
        parser.AddParsedSubObject(pointBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim pointTip As HtmlGenericControl = __BuildControltxtPointTip()
        parser.AddParsedSubObject(pointTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim pointValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer4()
        parser.AddParsedSubObject(pointValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""20%"" class=""textright"">" & vbCrLf & "                    是否启用" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim isLockList As RadioButtonList = __BuildControlradBtnLstIsLock()
        parser.AddParsedSubObject(isLockList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""20%"" class=""textright"">" & vbCrLf & "                    过期时间" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim expireDateBox As TextBox = __BuildControltxtExpireDate()
        parser.AddParsedSubObject(expireDateBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""20%"" class=""textright"">" & vbCrLf & "                    生成密码位数" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim pwdCountBox As Tordevik.Control.TextBox = __BuildControltxtPwdCount()
        parser.AddParsedSubObject(pwdCountBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim pwdCountTip As HtmlGenericControl = __BuildControltxtPwdCountTip()
        parser.AddParsedSubObject(pwdCountTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim pwdCountValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(pwdCountValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""20%"" class=""textright"">" & vbCrLf & "                    点卡序号" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim guidRadio As RadioButton = __BuildControlradBtnGuid()
        parser.AddParsedSubObject(guidRadio)
        parser.AddParsedSubObject(New LiteralControl("生成顺序卡号&nbsp;&nbsp;" & vbCrLf & "                    &nbsp; 前缀" & vbCrLf & "                    "))
        Dim prefixBox As Tordevik.Control.TextBox = __BuildControltxtPrefix()
        parser.AddParsedSubObject(prefixBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    &nbsp;后缀" & vbCrLf & "                    "))
        Dim suffixBox As Tordevik.Control.TextBox = __BuildControltxtSuffix()
        parser.AddParsedSubObject(suffixBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    &nbsp; 顺序号初始值"))
        Dim initialValueBox As Tordevik.Control.TextBox = __BuildControltxtInitialValue()
        parser.AddParsedSubObject(initialValueBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    &nbsp; 生成数量" & vbCrLf & "                    "))
        Dim cardCountBox As Tordevik.Control.TextBox = __BuildControltxtCardCount()
        parser.AddParsedSubObject(cardCountBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim sequenceDiv As HtmlGenericControl = __BuildControlDiv2()
        parser.AddParsedSubObject(sequenceDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <br />" & vbCrLf & "                    "))
        Dim guidRuleRadio As RadioButton = __BuildControlradBtnGuidRule()
        parser.AddParsedSubObject(guidRuleRadio)
        parser.AddParsedSubObject(New LiteralControl("按规则生成" & vbCrLf & "                    "))
        Dim guidBox As Tordevik.Control.TextBox = __BuildControltxtGuid()
        parser.AddParsedSubObject(guidBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim ruleDiv As HtmlGenericControl = __BuildControlDiv1()
        parser.AddParsedSubObject(ruleDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""20%"" class=""textright"">" & vbCrLf & "                    使用0补足" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim fillZeroList As RadioButtonList = __BuildControlradBtnIsFillBlankSpaceWithZero()
        parser.AddParsedSubObject(fillZeroList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim fillZeroSpan As HtmlGenericControl = __BuildControlSpan1()
        parser.AddParsedSubObject(fillZeroSpan)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
        Dim saveButton As Tordevik.Control.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumSiteSetting()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_pointcard_cardcreatbatch_aspx)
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
        Return -1918869630
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
