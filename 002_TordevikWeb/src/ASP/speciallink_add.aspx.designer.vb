Option Strict On
Option Explicit On

Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_special_speciallink_add_aspx
    Inherits Global.Tordevik.Web.Manage.Special.speciallink_add
    Implements Global.System.Web.SessionState.IRequiresSessionState, Global.System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Special/speciallink_add.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Special/speciallink_add.aspx"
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
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile,Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent1(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt; <a href=""speciallist.aspx"">" & vbCrLf & "        专题管理</a> &gt; 新增链接专题" & vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtSpecialName() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        txtSpecialName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtSpecialName"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(300.0, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtSpecialNameTip() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtSpecialNameTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtSpecialNameTip"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As Global.Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = New Global.Tordevik.Control.Validator.InputStringClientValidator()
        validator.LowerBound = 1
        validator.UpperBound = 100
        validator.ErrorMessage = "专题名称不能为空。"
        Return validator
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control2(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlValidatorContainer1() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer1"
        ctrl.ContainerId = "sumMenu"
        ctrl.ControlToValidate = "txtSpecialName"
        __BuildControl__control2(ctrl.Validators)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtSpecialCode() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        txtSpecialCode = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtSpecialCode"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(300.0, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtSpecialCodeTip() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtSpecialCodeTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtSpecialCodeTip"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control5() As Global.Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = New Global.Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "编号不能为空，可以包含字母、数字、下划线、短横线"
        validator.Regex = "[a-zA-Z0-9_\-]+"
        Return validator
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control6() As Global.Tordevik.Control.Validator.AjaxClientValidator
        Dim validator As Global.Tordevik.Control.Validator.AjaxClientValidator = New Global.Tordevik.Control.Validator.AjaxClientValidator()
        validator.Url = "../service/special.asmx/CheckSpecialCodeIsExists"
        validator.BeforeAjaxCall = "checkbeforeAjaxCall"
        validator.Callback = "checkfun"
        validator.ErrorMessage = "编号已经存在"
        Return validator
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control4(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim stringValidator As Global.Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control5()
        __ctrl.Add(stringValidator)
        Dim ajaxValidator As Global.Tordevik.Control.Validator.AjaxClientValidator = __BuildControl__control6()
        __ctrl.Add(ajaxValidator)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlValidatorContainer10() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer10 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer10"
        ctrl.ContainerId = "sumMenu"
        ctrl.Description = "编号可以包含字母、数字、下划线、短横线"
        ctrl.Nullable = False
        ctrl.ControlToValidate = "txtSpecialCode"
        ctrl.NullMessage = "编号不能为空"
        __BuildControl__control4(ctrl.Validators)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlparentName() As Global.System.Web.UI.WebControls.Label
        Dim ctrl As Global.System.Web.UI.WebControls.Label = New Global.System.Web.UI.WebControls.Label()
        parentName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "parentName"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtShowOrder() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        txtShowOrder = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtShowOrder"
        ctrl.Text = "0"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtShowOrderTip() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtShowOrderTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtShowOrderTip"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control8() As Global.Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = New Global.Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "专题权重应为数字。"
        Return validator
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control7(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control8()
        __ctrl.Add(validator)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlValidatorContainer2() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer2"
        ctrl.ContainerId = "sumMenu"
        ctrl.Nullable = False
        ctrl.Description = " 专题权重只能为数字,数字越大，排序越靠前。"
        ctrl.ControlToValidate = "txtShowOrder"
        __BuildControl__control7(ctrl.Validators)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control10() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        item.Text = "启用"
        item.Value = "1"
        item.Selected = True
        Return item
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control11() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        item.Text = "不启用"
        item.Value = "0"
        Return item
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control9(ByVal __ctrl As Global.System.Web.UI.WebControls.ListItemCollection)
        Dim enabledItem As Global.System.Web.UI.WebControls.ListItem = __BuildControl__control10()
        __ctrl.Add(enabledItem)
        Dim disabledItem As Global.System.Web.UI.WebControls.ListItem = __BuildControl__control11()
        __ctrl.Add(disabledItem)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlradioIsEnable() As Global.System.Web.UI.WebControls.RadioButtonList
        Dim ctrl As Global.System.Web.UI.WebControls.RadioButtonList = New Global.System.Web.UI.WebControls.RadioButtonList()
        radioIsEnable = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "radioIsEnable"
        ctrl.RepeatColumns = 2
        ctrl.RepeatLayout = Global.System.Web.UI.WebControls.RepeatLayout.Flow
        __BuildControl__control9(ctrl.Items)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtNaviPicture() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        txtNaviPicture = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtNaviPicture"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(300.0, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtUrlAddress() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        txtUrlAddress = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtUrlAddress"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(300.0, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtUrlAddressTip() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtUrlAddressTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtUrlAddressTip"
        Dim parser As Global.System.Web.UI.IParserAccessor = ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("链接专题的URL地址 "))
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control13() As Global.Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = New Global.Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "链接地址不能为空。"
        Return validator
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control12(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control13()
        __ctrl.Add(validator)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlValidatorContainer3() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer3 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer3"
        ctrl.ContainerId = "sumMenu"
        ctrl.Nullable = False
        ctrl.Description = " 链接专题的URL地址"
        ctrl.ControlToValidate = "txtUrlAddress"
        __BuildControl__control12(ctrl.Validators)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtNaviPosition() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        txtNaviPosition = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(100.0, Global.System.Web.UI.WebControls.UnitType.Percentage)
        ctrl.Height = New Global.System.Web.UI.WebControls.Unit(60.0, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.ID = "txtNaviPosition"
        ctrl.TextMode = Global.System.Web.UI.WebControls.TextBoxMode.MultiLine
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtIntroduction() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        txtIntroduction = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtIntroduction"
        ctrl.CssClass = "ckeditor"
        ctrl.TextMode = Global.System.Web.UI.WebControls.TextBoxMode.MultiLine
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(100.0, Global.System.Web.UI.WebControls.UnitType.Percentage)
        ctrl.Height = New Global.System.Web.UI.WebControls.Unit(300.0, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control15() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "True"
        item.Selected = True
        item.Text = "允许评论"
        Return item
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control16() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "False"
        item.Text = "不允许评论"
        Return item
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control14(ByVal __ctrl As Global.System.Web.UI.WebControls.ListItemCollection)
        Dim allowItem As Global.System.Web.UI.WebControls.ListItem = __BuildControl__control15()
        __ctrl.Add(allowItem)
        Dim denyItem As Global.System.Web.UI.WebControls.ListItem = __BuildControl__control16()
        __ctrl.Add(denyItem)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadioButtonListAllowComment() As Global.System.Web.UI.WebControls.RadioButtonList
        Dim ctrl As Global.System.Web.UI.WebControls.RadioButtonList = New Global.System.Web.UI.WebControls.RadioButtonList()
        RadioButtonListAllowComment = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadioButtonListAllowComment"
        ctrl.RepeatDirection = Global.System.Web.UI.WebControls.RepeatDirection.Horizontal
        ctrl.RepeatLayout = Global.System.Web.UI.WebControls.RepeatLayout.Flow
        __BuildControl__control14(ctrl.Items)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control18() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "False"
        item.Selected = True
        item.Text = "直接发表"
        Return item
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control19() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "True"
        item.Text = "审核后发表"
        Return item
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control17(ByVal __ctrl As Global.System.Web.UI.WebControls.ListItemCollection)
        Dim directItem As Global.System.Web.UI.WebControls.ListItem = __BuildControl__control18()
        __ctrl.Add(directItem)
        Dim auditItem As Global.System.Web.UI.WebControls.ListItem = __BuildControl__control19()
        __ctrl.Add(auditItem)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlRadioButtonListCommentRequireAudit() As Global.System.Web.UI.WebControls.RadioButtonList
        Dim ctrl As Global.System.Web.UI.WebControls.RadioButtonList = New Global.System.Web.UI.WebControls.RadioButtonList()
        RadioButtonListCommentRequireAudit = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadioButtonListCommentRequireAudit"
        ctrl.RepeatDirection = Global.System.Web.UI.WebControls.RepeatDirection.Horizontal
        ctrl.RepeatLayout = Global.System.Web.UI.WebControls.RepeatLayout.Flow
        __BuildControl__control17(ctrl.Items)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlDropDownListVoteGroup() As Global.System.Web.UI.WebControls.DropDownList
        Dim ctrl As Global.System.Web.UI.WebControls.DropDownList = New Global.System.Web.UI.WebControls.DropDownList()
        DropDownListVoteGroup = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "DropDownListVoteGroup"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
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

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlButton1() As Global.Tordevik.Control.Button
        Dim ctrl As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
        Button1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Button1"
        ctrl.EnableClientValidate = False
        ctrl.Text = "返 回"
        RemoveHandler ctrl.Click, AddressOf MyBase.Button1_Click
        AddHandler ctrl.Click, AddressOf MyBase.Button1_Click
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlsumMenu() As Global.Tordevik.Control.Validator.ValidatorSummary
        Dim ctrl As Global.Tordevik.Control.Validator.ValidatorSummary = New Global.Tordevik.Control.Validator.ValidatorSummary()
        sumMenu = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "sumMenu"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent2(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim nameBox As Global.Tordevik.Control.TextBox = __BuildControltxtSpecialName()
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(nameBox)
        Dim nameTip As Global.System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtSpecialNameTip()
        parser.AddParsedSubObject(nameTip)
        Dim nameValidator As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(nameValidator)
        Dim codeBox As Global.Tordevik.Control.TextBox = __BuildControltxtSpecialCode()
        parser.AddParsedSubObject(codeBox)
        Dim codeTip As Global.System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtSpecialCodeTip()
        parser.AddParsedSubObject(codeTip)
        Dim codeValidator As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer10()
        parser.AddParsedSubObject(codeValidator)
        Dim parentLabel As Global.System.Web.UI.WebControls.Label = __BuildControlparentName()
        parser.AddParsedSubObject(parentLabel)
        Dim orderBox As Global.Tordevik.Control.TextBox = __BuildControltxtShowOrder()
        parser.AddParsedSubObject(orderBox)
        Dim orderTip As Global.System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtShowOrderTip()
        parser.AddParsedSubObject(orderTip)
        Dim orderValidator As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer2()
        parser.AddParsedSubObject(orderValidator)
        Dim enableList As Global.System.Web.UI.WebControls.RadioButtonList = __BuildControlradioIsEnable()
        parser.AddParsedSubObject(enableList)
        Dim pictureBox As Global.System.Web.UI.WebControls.TextBox = __BuildControltxtNaviPicture()
        parser.AddParsedSubObject(pictureBox)
        Dim urlBox As Global.System.Web.UI.WebControls.TextBox = __BuildControltxtUrlAddress()
        parser.AddParsedSubObject(urlBox)
        Dim urlTip As Global.System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtUrlAddressTip()
        parser.AddParsedSubObject(urlTip)
        Dim urlValidator As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer3()
        parser.AddParsedSubObject(urlValidator)
        Dim positionBox As Global.System.Web.UI.WebControls.TextBox = __BuildControltxtNaviPosition()
        parser.AddParsedSubObject(positionBox)
        Dim introductionBox As Global.System.Web.UI.WebControls.TextBox = __BuildControltxtIntroduction()
        parser.AddParsedSubObject(introductionBox)
        Dim allowCommentList As Global.System.Web.UI.WebControls.RadioButtonList = __BuildControlRadioButtonListAllowComment()
        parser.AddParsedSubObject(allowCommentList)
        Dim auditList As Global.System.Web.UI.WebControls.RadioButtonList = __BuildControlRadioButtonListCommentRequireAudit()
        parser.AddParsedSubObject(auditList)
        Dim voteGroupList As Global.System.Web.UI.WebControls.DropDownList = __BuildControlDropDownListVoteGroup()
        parser.AddParsedSubObject(voteGroupList)
        Dim saveButton As Global.Tordevik.Control.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        Dim backButton As Global.Tordevik.Control.Button = __BuildControlButton1()
        parser.AddParsedSubObject(backButton)
        Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumMenu()
        parser.AddParsedSubObject(summary)
        __ctrl.SetRenderMethodDelegate(New Global.System.Web.UI.RenderMethod(AddressOf __RenderContent2))
    End Sub

    Private Sub __RenderContent2(ByVal __w As Global.System.Web.UI.HtmlTextWriter, ByVal parameterContainer As Global.System.Web.UI.Control)
        MyBase.WriteUTF8ResourceString(__w, 329615, 1182, False)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                            专题编号" & vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                            <input type=""button"" value=""随机编号"" onclick=""GetRandomCode()"" />" & vbCrLf & "                            ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(5).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 330797, 342, True)
        __w.Write(txtSpecialCode.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 331139, 766, False)
        parameterContainer.Controls(6).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 331905, 286, False)
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(8).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(9).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 332191, 286, False)
        parameterContainer.Controls(10).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 332477, 314, False)
        parameterContainer.Controls(11).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 332791, 443, False)
        parameterContainer.Controls(12).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(13).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(14).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 333234, 286, False)
        parameterContainer.Controls(15).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 333520, 298, False)
        parameterContainer.Controls(16).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 333818, 565, False)
        parameterContainer.Controls(17).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 334383, 292, False)
        parameterContainer.Controls(18).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 334675, 289, False)
        parameterContainer.Controls(19).RenderControl(__w)
        __w.Write(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    <div class=""submitWrap"">" & vbCrLf & "        ")
        parameterContainer.Controls(20).RenderControl(__w)
        __w.Write(vbCrLf & "        ")
        parameterContainer.Controls(21).RenderControl(__w)
        __w.Write(vbCrLf & "    </div>" & vbCrLf & "    ")
        parameterContainer.Controls(22).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 334964, 782, True)
        __w.Write(txtSpecialCode.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 335746, 260, True)
        __w.Write(txtNaviPicture.ClientID)
        __w.Write(""";" & vbCrLf & "            finder.Popup();" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function successImgFile(url, data) {" & vbCrLf & "            //成功选择文件后要调用的函数" & vbCrLf & "            document.getElementById(data[""selectFunctionData""]).value = url;" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As admin_special_speciallink_add_aspx)
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1035687999
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
