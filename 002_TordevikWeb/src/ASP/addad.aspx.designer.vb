Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls


Namespace Global.ASP
Public Class admin_advertisement_addad_aspx
    Inherits Global.Tordevik.Web.Manage.Advertisement.addad
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Advertisement/addad.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Advertisement/addad.aspx"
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
    Protected ReadOnly Shadows Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;<a href=""adlist.aspx"">广告管理</a>&gt; 新增广告" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtName() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        txtName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtName"
        ctrl.MaxLength = 50
        ctrl.Width = New Unit(503.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtNameTip() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        txtNameTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtNameTip"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As Global.Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = New Global.Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "广告名称不能为空。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control2(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlValidatorContainer1() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Nullable = False
        ctrl.ID = "ValidatorContainer1"
        ctrl.ControlToValidate = "txtName"
        ctrl.ContainerId = "sumSiteSetting"
        __BuildControl__control2(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxType1ImageUrl() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        TextBoxType1ImageUrl = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxType1ImageUrl"
        ctrl.Width = New Unit(400.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxType1Width() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        TextBoxType1Width = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxType1Width"
        ctrl.Width = New Unit(120.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxType1Height() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        TextBoxType1Height = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxType1Height"
        ctrl.Width = New Unit(120.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxType1LinkUrl() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        TextBoxType1LinkUrl = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxType1LinkUrl"
        ctrl.Width = New Unit(400.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control5() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = ""
        item.Text = "当前窗口"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control6() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "_blank"
        item.Selected = True
        item.Text = "新窗口"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control4(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control5()
        __ctrl.Add(firstItem)
        Dim secondItem As ListItem = __BuildControl__control6()
        __ctrl.Add(secondItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadioButtonListType1Target() As RadioButtonList
        Dim ctrl As RadioButtonList = New RadioButtonList()
        RadioButtonListType1Target = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadioButtonListType1Target"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ctrl.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control4(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxType1Tooltip() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        TextBoxType1Tooltip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxType1Tooltip"
        ctrl.Width = New Unit(400.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxType1TooltipTip() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        TextBoxType1TooltipTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "TextBoxType1TooltipTip"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        当鼠标移动到链接上方显示的文字" & vbCrLf & "                    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control8() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "1"
        item.Selected = True
        item.Text = "统计点击次数"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control9() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "0"
        item.Text = "不统计点击次数"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control7(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control8()
        __ctrl.Add(firstItem)
        Dim secondItem As ListItem = __BuildControl__control9()
        __ctrl.Add(secondItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadioButtonListType1EnableClickStat() As RadioButtonList
        Dim ctrl As RadioButtonList = New RadioButtonList()
        RadioButtonListType1EnableClickStat = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadioButtonListType1EnableClickStat"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ctrl.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control7(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxType2FlashUrl() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        TextBoxType2FlashUrl = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxType2FlashUrl"
        ctrl.Width = New Unit(400.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxType2Width() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        TextBoxType2Width = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxType2Width"
        ctrl.Width = New Unit(120.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxType2Height() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        TextBoxType2Height = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxType2Height"
        ctrl.Width = New Unit(120.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxType3Code() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        TextBoxType3Code = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxType3Code"
        ctrl.Width = New Unit(90.0R, UnitType.Percentage)
        ctrl.Height = New Unit(200.0R, UnitType.Pixel)
        ctrl.TextMode = TextBoxMode.MultiLine
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxType4Url() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        TextBoxType4Url = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxType4Url"
        ctrl.Width = New Unit(400.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxType4Width() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        TextBoxType4Width = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxType4Width"
        ctrl.Width = New Unit(120.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxType4Height() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        TextBoxType4Height = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxType4Height"
        ctrl.Width = New Unit(120.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxType5LinkText() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        TextBoxType5LinkText = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxType5LinkText"
        ctrl.Width = New Unit(400.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxType5LinkUrl() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        TextBoxType5LinkUrl = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxType5LinkUrl"
        ctrl.Width = New Unit(400.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control11() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = ""
        item.Text = "当前窗口"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control12() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "_blank"
        item.Selected = True
        item.Text = "新窗口"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control10(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control11()
        __ctrl.Add(firstItem)
        Dim secondItem As ListItem = __BuildControl__control12()
        __ctrl.Add(secondItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadioButtonListType5Target() As RadioButtonList
        Dim ctrl As RadioButtonList = New RadioButtonList()
        RadioButtonListType5Target = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadioButtonListType5Target"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ctrl.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control10(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlTextBoxType5Description() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        TextBoxType5Description = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxType5Description"
        ctrl.Width = New Unit(90.0R, UnitType.Percentage)
        ctrl.Height = New Unit(80.0R, UnitType.Pixel)
        ctrl.TextMode = TextBoxMode.MultiLine
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control14() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "1"
        item.Selected = True
        item.Text = "统计点击次数"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control15() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "0"
        item.Text = "不统计点击次数"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control13(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control14()
        __ctrl.Add(firstItem)
        Dim secondItem As ListItem = __BuildControl__control15()
        __ctrl.Add(secondItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadioButtonListType5EnableClickStat() As RadioButtonList
        Dim ctrl As RadioButtonList = New RadioButtonList()
        RadioButtonListType5EnableClickStat = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadioButtonListType5EnableClickStat"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ctrl.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control13(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtStartDate() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtStartDate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtStartDate"
        ctrl.Width = New Unit(180.0R, UnitType.Pixel)
        ctrl.CssClass = "Wdate"
        CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "WdatePicker({isShowClear:false,readOnly:true,dateFmt:'yyyy-MM-dd HH:mm:ss'})")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtExpireDate() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtExpireDate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtExpireDate"
        ctrl.Width = New Unit(180.0R, UnitType.Pixel)
        ctrl.CssClass = "Wdate"
        CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "WdatePicker({isShowClear:false,readOnly:true,dateFmt:'yyyy-MM-dd HH:mm:ss'})")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtExpireDateTip() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        txtExpireDateTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtExpireDateTip"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control17() As Global.Tordevik.Control.Validator.CustomClientValidator
        Dim validator As Global.Tordevik.Control.Validator.CustomClientValidator = New Global.Tordevik.Control.Validator.CustomClientValidator()
        validator.ErrorMessage = "结束日期必须大于开始日期。"
        validator.ClientFunction = "validateDate"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control16(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.CustomClientValidator = __BuildControl__control17()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlValidatorContainer5() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer5 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Nullable = False
        ctrl.ID = "ValidatorContainer5"
        ctrl.ControlToValidate = "txtExpireDate"
        ctrl.ContainerId = "sumSiteSetting"
        __BuildControl__control16(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlchkIsEnable() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        chkIsEnable = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkIsEnable"
        ctrl.Checked = True
        ctrl.Text = "启用广告"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlCheckBoxStatViewCount() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        CheckBoxStatViewCount = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "CheckBoxStatViewCount"
        ctrl.Checked = True
        ctrl.Text = "统计显示次数"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtPrice() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        txtPrice = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPrice"
        ctrl.MaxLength = 11
        ctrl.Width = New Unit(85.0R, UnitType.Pixel)
        ctrl.Text = "0"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtShowOrder() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        txtShowOrder = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtShowOrder"
        ctrl.MaxLength = 50
        ctrl.Width = New Unit(50.0R, UnitType.Pixel)
        ctrl.Text = "1"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtPriceTip() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        txtPriceTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtPriceTip"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control19() As Global.Tordevik.Control.Validator.CustomClientValidator
        Dim validator As Global.Tordevik.Control.Validator.CustomClientValidator = New Global.Tordevik.Control.Validator.CustomClientValidator()
        validator.ClientFunction = "func"
        validator.ErrorMessage = "信息填写有误请检查。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control18(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.CustomClientValidator = __BuildControl__control19()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlValidatorContainer3() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer3 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Nullable = False
        ctrl.ID = "ValidatorContainer3"
        ctrl.ControlToValidate = "txtPrice"
        ctrl.ContainerId = "sumSiteSetting"
        __BuildControl__control18(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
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

    <System.Diagnostics.DebuggerNonUserCode()> _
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

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlvalPosition() As TextBox
        Dim ctrl As TextBox = New TextBox()
        valPosition = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "valPosition"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlhidSiteID() As HiddenField
        Dim ctrl As HiddenField = New HiddenField()
        hidSiteID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidSiteID"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlsumSiteSetting() As Global.Tordevik.Control.Validator.ValidatorSummary
        Dim ctrl As Global.Tordevik.Control.Validator.ValidatorSummary = New Global.Tordevik.Control.Validator.ValidatorSummary()
        sumSiteSetting = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "sumSiteSetting"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim nameBox As Global.Tordevik.Control.TextBox = __BuildControltxtName()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(nameBox)
        Dim nameTip As HtmlGenericControl = __BuildControltxtNameTip()
        parser.AddParsedSubObject(nameTip)
        Dim nameValidator As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(nameValidator)
        Dim type1ImageUrl As Global.Tordevik.Control.TextBox = __BuildControlTextBoxType1ImageUrl()
        parser.AddParsedSubObject(type1ImageUrl)
        Dim type1Width As Global.Tordevik.Control.TextBox = __BuildControlTextBoxType1Width()
        parser.AddParsedSubObject(type1Width)
        Dim type1Height As Global.Tordevik.Control.TextBox = __BuildControlTextBoxType1Height()
        parser.AddParsedSubObject(type1Height)
        Dim type1LinkUrl As Global.Tordevik.Control.TextBox = __BuildControlTextBoxType1LinkUrl()
        parser.AddParsedSubObject(type1LinkUrl)
        Dim type1Target As RadioButtonList = __BuildControlRadioButtonListType1Target()
        parser.AddParsedSubObject(type1Target)
        Dim type1Tooltip As Global.Tordevik.Control.TextBox = __BuildControlTextBoxType1Tooltip()
        parser.AddParsedSubObject(type1Tooltip)
        Dim type1TooltipTip As HtmlGenericControl = __BuildControlTextBoxType1TooltipTip()
        parser.AddParsedSubObject(type1TooltipTip)
        Dim type1ClickStat As RadioButtonList = __BuildControlRadioButtonListType1EnableClickStat()
        parser.AddParsedSubObject(type1ClickStat)
        Dim type2FlashUrl As Global.Tordevik.Control.TextBox = __BuildControlTextBoxType2FlashUrl()
        parser.AddParsedSubObject(type2FlashUrl)
        Dim type2Width As Global.Tordevik.Control.TextBox = __BuildControlTextBoxType2Width()
        parser.AddParsedSubObject(type2Width)
        Dim type2Height As Global.Tordevik.Control.TextBox = __BuildControlTextBoxType2Height()
        parser.AddParsedSubObject(type2Height)
        Dim type3Code As Global.Tordevik.Control.TextBox = __BuildControlTextBoxType3Code()
        parser.AddParsedSubObject(type3Code)
        Dim type4Url As Global.Tordevik.Control.TextBox = __BuildControlTextBoxType4Url()
        parser.AddParsedSubObject(type4Url)
        Dim type4Width As Global.Tordevik.Control.TextBox = __BuildControlTextBoxType4Width()
        parser.AddParsedSubObject(type4Width)
        Dim type4Height As Global.Tordevik.Control.TextBox = __BuildControlTextBoxType4Height()
        parser.AddParsedSubObject(type4Height)
        Dim type5LinkText As Global.Tordevik.Control.TextBox = __BuildControlTextBoxType5LinkText()
        parser.AddParsedSubObject(type5LinkText)
        Dim type5LinkUrl As Global.Tordevik.Control.TextBox = __BuildControlTextBoxType5LinkUrl()
        parser.AddParsedSubObject(type5LinkUrl)
        Dim type5Target As RadioButtonList = __BuildControlRadioButtonListType5Target()
        parser.AddParsedSubObject(type5Target)
        Dim type5Description As Global.Tordevik.Control.TextBox = __BuildControlTextBoxType5Description()
        parser.AddParsedSubObject(type5Description)
        Dim type5ClickStat As RadioButtonList = __BuildControlRadioButtonListType5EnableClickStat()
        parser.AddParsedSubObject(type5ClickStat)
        Dim startDateBox As TextBox = __BuildControltxtStartDate()
        parser.AddParsedSubObject(startDateBox)
        Dim expireDateBox As TextBox = __BuildControltxtExpireDate()
        parser.AddParsedSubObject(expireDateBox)
        Dim expireDateTip As HtmlGenericControl = __BuildControltxtExpireDateTip()
        parser.AddParsedSubObject(expireDateTip)
        Dim dateValidator As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer5()
        parser.AddParsedSubObject(dateValidator)
        Dim enableCheck As CheckBox = __BuildControlchkIsEnable()
        parser.AddParsedSubObject(enableCheck)
        Dim viewCountCheck As CheckBox = __BuildControlCheckBoxStatViewCount()
        parser.AddParsedSubObject(viewCountCheck)
        Dim priceBox As Global.Tordevik.Control.TextBox = __BuildControltxtPrice()
        parser.AddParsedSubObject(priceBox)
        Dim showOrderBox As Global.Tordevik.Control.TextBox = __BuildControltxtShowOrder()
        parser.AddParsedSubObject(showOrderBox)
        Dim priceTip As HtmlGenericControl = __BuildControltxtPriceTip()
        parser.AddParsedSubObject(priceTip)
        Dim priceValidator As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer3()
        parser.AddParsedSubObject(priceValidator)
        Dim saveButton As Global.Tordevik.Control.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        Dim backButton As Global.Tordevik.Control.Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        Dim positionBox As TextBox = __BuildControlvalPosition()
        parser.AddParsedSubObject(positionBox)
        Dim siteIdField As HiddenField = __BuildControlhidSiteID()
        parser.AddParsedSubObject(siteIdField)
        Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumSiteSetting()
        parser.AddParsedSubObject(summary)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent2))
    End Sub

    Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        MyBase.WriteUTF8ResourceString(__w, 127226, 2001, False)
        __w.Write(valPosition.ClientID)
        __w.Write(""").val(guids);" & vbCrLf & "        }" & vbCrLf & "        " & vbCrLf & "        function showADPostion() {" & vbCrLf & "            showSelectAdPostion('选择广告位', 'okPosition', """", """", $get(""")
        __w.Write(hidSiteID.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 129227, 1535, False)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 130762, 1186, False)
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                    <img alt=""点击上传或选择图片"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectImageFile('")
        __w.Write(TextBoxType1ImageUrl.ClientID)
        __w.Write("')"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr adstype=""1"" style=""display: none"">" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    图片尺寸" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    宽度：")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                    高度：")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr adstype=""1"" style=""display: none"">" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    链接地址" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr adstype=""1"" style=""display: none"">" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    链接目标" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr adstype=""1"" style=""display: none"">" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    链接提示" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(8).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(9).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr adstype=""1"" style=""display: none"">" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    点击统计" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(10).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 131948, 282, False)
        parameterContainer.Controls(11).RenderControl(__w)
        __w.Write(vbCrLf & "                    <img alt=""点击上传或选择Flash媒体"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectImageFile('")
        __w.Write(TextBoxType2FlashUrl.ClientID)
        __w.Write("')"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr adstype=""2"" style=""display: none"">" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    动画尺寸" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    宽度：")
        parameterContainer.Controls(12).RenderControl(__w)
        __w.Write(vbCrLf & "                    高度：")
        parameterContainer.Controls(13).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 132230, 284, False)
        parameterContainer.Controls(14).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 132514, 280, False)
        parameterContainer.Controls(15).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr adstype=""4"" style=""display: none"">" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    iframe尺寸" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    宽度：")
        parameterContainer.Controls(16).RenderControl(__w)
        __w.Write(vbCrLf & "                    高度：")
        parameterContainer.Controls(17).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 132794, 280, False)
        parameterContainer.Controls(18).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr adstype=""5"" style=""display: none"">" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    链接地址" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(19).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr adstype=""5"" style=""display: none"">" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    链接目标" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(20).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr adstype=""5"" style=""display: none"">" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    说明文本" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(21).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr adstype=""5"" style=""display: none"">" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    点击统计" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(22).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    时效" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    开始日期&nbsp;")
        parameterContainer.Controls(23).RenderControl(__w)
        __w.Write(vbCrLf & "                    &nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;结束日期&nbsp;" & vbCrLf & "                    ")
        parameterContainer.Controls(24).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(25).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(26).RenderControl(__w)
        __w.Write(vbCrLf & vbCrLf & "                    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "                        function validateDate() {" & vbCrLf & "                            var expireDate = $get(""")
        __w.Write(txtExpireDate.ClientID)
        __w.Write(""").value;" & vbCrLf & "                            var startDate = $get(""")
        __w.Write(txtStartDate.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 133074, 463, False)
        parameterContainer.Controls(27).RenderControl(__w)
        __w.Write("&nbsp;" & vbCrLf & "                    ")
        parameterContainer.Controls(28).RenderControl(__w)
        __w.Write("&nbsp;" & vbCrLf & "                    价格&nbsp;")
        parameterContainer.Controls(29).RenderControl(__w)
        __w.Write("元" & vbCrLf & "                    &nbsp;&nbsp;权重&nbsp;")
        parameterContainer.Controls(30).RenderControl(__w)
        __w.Write("权重为0则不显示 ")
        parameterContainer.Controls(31).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(32).RenderControl(__w)
        __w.Write(vbCrLf & vbCrLf & "                    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "                        function func() {" & vbCrLf & "                            var price = $get(""")
        __w.Write(txtPrice.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 133537, 257, True)
        __w.Write(txtShowOrder.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 133794, 2394, True)
        parameterContainer.Controls(33).RenderControl(__w)
        __w.Write(vbCrLf & "            ")
        parameterContainer.Controls(34).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
        parameterContainer.Controls(35).RenderControl(__w)
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(36).RenderControl(__w)
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(37).RenderControl(__w)
        __w.Write(vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As admin_advertisement_addad_aspx)
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return -2326633
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
