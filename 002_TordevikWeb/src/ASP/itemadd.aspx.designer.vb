Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class admin_personalizedform_itemadd_aspx
    Inherits Tordevik.Web.Manage.PersonalizedForm.itemadd
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/admin/PersonalizedForm/itemadd.aspx"
        If Not admin_personalizedform_itemadd_aspx.__initialized Then
            admin_personalizedform_itemadd_aspx.__stringResource = Me.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/PersonalizedForm/itemadd.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            admin_personalizedform_itemadd_aspx.__fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            admin_personalizedform_itemadd_aspx.__initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return MyBase.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlshowSchemaName() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Me.showSchemaName = span
        span.TemplateControl = Me
        span.ID = "showSchemaName"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim schemaName As HtmlGenericControl = Me.__BuildControlshowSchemaName()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(schemaName)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent1))
    End Sub

    Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "    首页 &gt; <a href=""schemalist.aspx"">" & vbCrLf & "        自定义表单管理</a> &gt; <a href=""itemlist.aspx?schemaId=")
        __w.Write(MyBase.GetInt("schemaId", 0))
        __w.Write(""">字段管理</a>" & vbCrLf & "    &gt; ")
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write("&gt; 新增字段" & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFieldLabel() As TextBox
        Dim box As New TextBox()
        Me.txtFieldLabel = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtFieldLabel"
        box.Width = New Unit(300.0, UnitType.Pixel)
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFieldLabelTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Me.txtFieldLabelTip = span
        span.TemplateControl = Me
        span.ID = "txtFieldLabelTip"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlFieldLabelValidator() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.LowerBound = 0
        validator.UpperBound = 100
        validator.ErrorMessage = "显示名称不能为空。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlValidatorContainer1Validators(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControlFieldLabelValidator()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer1 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer1"
        container.Width = New Unit(150.0, UnitType.Pixel)
        container.ContainerId = "sumMenu"
        container.ControlToValidate = "txtFieldLabel"
        container.Nullable = False
        Me.__BuildControlValidatorContainer1Validators(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFieldName() As TextBox
        Dim box As New TextBox()
        Me.txtFieldName = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtFieldName"
        box.Width = New Unit(300.0, UnitType.Pixel)
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhiddenSchemaId() As HiddenField
        Dim hidden As New HiddenField()
        Me.hiddenSchemaId = hidden
        hidden.TemplateControl = Me
        hidden.ID = "hiddenSchemaId"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFieldNameTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Me.txtFieldNameTip = span
        span.TemplateControl = Me
        span.ID = "txtFieldNameTip"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlFieldNameValidator() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.Regex = "^[a-zA-Z][a-zA-Z0-9_]{0,127}$"
        validator.UpperBound = 128
        validator.ErrorMessage = "字段名称不能为空，应以字母开头，可以包含字母、数字、下划线。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlFieldNameExistsValidator() As Tordevik.Control.Validator.AjaxClientValidator
        Dim validator As New Tordevik.Control.Validator.AjaxClientValidator()
        validator.Url = "../service/personalizedform.asmx/PersonalizeFieldNameIsExists"
        validator.BeforeAjaxCall = "checkbeforeAjaxCall_tableName"
        validator.Callback = "checkfun_tableName"
        validator.ErrorMessage = "字段名称已经存在"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlValidatorContainer2Validators(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim nameValidator As Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControlFieldNameValidator()
        __ctrl.Add(nameValidator)
        Dim existsValidator As Tordevik.Control.Validator.AjaxClientValidator = Me.__BuildControlFieldNameExistsValidator()
        __ctrl.Add(existsValidator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer2() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer2 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer2"
        container.Width = New Unit(150.0, UnitType.Pixel)
        container.ContainerId = "sumMenu"
        container.Nullable = False
        container.Description = "以字母开头，可以包含字母、数字、下划线"
        container.ControlToValidate = "txtFieldName"
        Me.__BuildControlValidatorContainer2Validators(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSize() As TextBox
        Dim box As New TextBox()
        Me.txtSize = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtSize"
        box.Width = New Unit(300.0, UnitType.Pixel)
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSizeTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Me.txtSizeTip = span
        span.TemplateControl = Me
        span.ID = "txtSizeTip"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlSizeValidator() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.LowerBound = 0
        validator.UpperBound = 100
        validator.ErrorMessage = "字段大小应为数字。"
        validator.Regex = "[0-9]+"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlValidatorContainer3Validators(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControlSizeValidator()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer3() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer3 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer3"
        container.Width = New Unit(150.0, UnitType.Pixel)
        container.ContainerId = "sumMenu"
        container.Description = "数据库中字段所能容纳数据的大小,只能输入数字"
        container.ControlToValidate = "txtSize"
        Me.__BuildControlValidatorContainer3Validators(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSequence() As TextBox
        Dim box As New TextBox()
        Me.txtSequence = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtSequence"
        box.Width = New Unit(300.0, UnitType.Pixel)
        box.Text = "1"
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSequenceTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Me.txtSequenceTip = span
        span.TemplateControl = Me
        span.ID = "txtSequenceTip"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlSequenceValidator() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.LowerBound = 0
        validator.UpperBound = 100
        validator.ErrorMessage = "字段排序应为数字。"
        validator.Regex = "[0-9]+"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlValidatorContainer4Validators(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControlSequenceValidator()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer4() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer4 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer4"
        container.Width = New Unit(150.0, UnitType.Pixel)
        container.ContainerId = "sumMenu"
        container.Nullable = False
        container.Description = "数字越大，排序越后"
        container.ControlToValidate = "txtSequence"
        Me.__BuildControlValidatorContainer4Validators(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlStringTypeItem() As ListItem
        Dim item As New ListItem()
        item.Text = "字符型"
        item.Value = "0"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDateTypeItem() As ListItem
        Dim item As New ListItem()
        item.Text = "日期型"
        item.Value = "1"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumberTypeItem() As ListItem
        Dim item As New ListItem()
        item.Text = "数字型"
        item.Value = "2"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDecimalTypeItem() As ListItem
        Dim item As New ListItem()
        item.Text = "小数型"
        item.Value = "3"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlDataTypeItems(ByVal __ctrl As ListItemCollection)
        __ctrl.Add(Me.__BuildControlStringTypeItem())
        __ctrl.Add(Me.__BuildControlDateTypeItem())
        __ctrl.Add(Me.__BuildControlNumberTypeItem())
        __ctrl.Add(Me.__BuildControlDecimalTypeItem())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldropDataType() As DropDownList
        Dim list As New DropDownList()
        Me.dropDataType = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "dropDataType"
        CType(list, IAttributeAccessor).SetAttribute("onchange", "selectDataType(this)")
        Me.__BuildControlDataTypeItems(list.Items)
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFormat() As TextBox
        Dim box As New TextBox()
        Me.txtFormat = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtFormat"
        box.Width = New Unit(300.0, UnitType.Pixel)
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFormatTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Me.txtFormatTip = span
        span.TemplateControl = Me
        span.ID = "txtFormatTip"
        CType(span, IAttributeAccessor).SetAttribute("class", "msgNone")
        Dim parser As IParserAccessor = span
        parser.AddParsedSubObject(New LiteralControl("格式化字符串，只对日期型，小数型有效。如yyyy-MM-dd "))
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtTooltip() As TextBox
        Dim box As New TextBox()
        Me.txtTooltip = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtTooltip"
        box.Width = New Unit(300.0, UnitType.Pixel)
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtTooltipTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Me.txtTooltipTip = span
        span.TemplateControl = Me
        span.ID = "txtTooltipTip"
        CType(span, IAttributeAccessor).SetAttribute("class", "msgNone")
        Dim parser As IParserAccessor = span
        parser.AddParsedSubObject(New LiteralControl("字段的提示说明 "))
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlEditableItem() As ListItem
        Dim item As New ListItem()
        item.Text = "是否允许修改"
        item.Value = "0"
        item.Selected = True
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRequiredItem() As ListItem
        Dim item As New ListItem()
        item.Text = "是否必填项"
        item.Value = "1"
        item.Selected = True
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlShowInListItem() As ListItem
        Dim item As New ListItem()
        item.Text = "是否在列表显示"
        item.Value = "2"
        item.Selected = True
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlFieldPropertyItems(ByVal __ctrl As ListItemCollection)
        __ctrl.Add(Me.__BuildControlEditableItem())
        __ctrl.Add(Me.__BuildControlRequiredItem())
        __ctrl.Add(Me.__BuildControlShowInListItem())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlcheckFieldProperty() As CheckBoxList
        Dim list As New CheckBoxList()
        Me.checkFieldProperty = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.RepeatColumns = 3
        list.RepeatLayout = RepeatLayout.Flow
        list.ID = "checkFieldProperty"
        Me.__BuildControlFieldPropertyItems(list.Items)
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNoneControlItem() As ListItem
        Dim item As New ListItem()
        item.Value = "none"
        item.Selected = True
        item.Text = "请选择控件"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlSingleLineTextItem() As ListItem
        Dim item As New ListItem()
        item.Value = "SingleLineText"
        item.Text = "文本输入框(单行)"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlMultiLineTextItem() As ListItem
        Dim item As New ListItem()
        item.Value = "MultiLineText"
        item.Text = "文本输入框(多行)"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPassWordTextItem() As ListItem
        Dim item As New ListItem()
        item.Value = "PassWordText"
        item.Text = "密码框"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxItem() As ListItem
        Dim item As New ListItem()
        item.Value = "CheckBox"
        item.Text = "复选框"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxListItem() As ListItem
        Dim item As New ListItem()
        item.Value = "CheckBoxList"
        item.Text = "复选框列表"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadioBoxListItem() As ListItem
        Dim item As New ListItem()
        item.Value = "RadioBoxList"
        item.Text = "单选列表"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListItem() As ListItem
        Dim item As New ListItem()
        item.Value = "DropDownList"
        item.Text = "下拉列表"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlListBoxItem() As ListItem
        Dim item As New ListItem()
        item.Value = "ListBox"
        item.Text = "下拉列表(多选)"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDateSelectBoxItem() As ListItem
        Dim item As New ListItem()
        item.Value = "DateSelectBox"
        item.Text = "日期控件"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTimeSelectBoxItem() As ListItem
        Dim item As New ListItem()
        item.Value = "TimeSelectBox"
        item.Text = "日期时间控件"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlEditorControlItem() As ListItem
        Dim item As New ListItem()
        item.Value = "EditorControl"
        item.Text = "文本编辑器"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlUploadFileItem() As ListItem
        Dim item As New ListItem()
        item.Value = "UploadFile"
        item.Text = "文件上传控件"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlUploadSelectFileItem() As ListItem
        Dim item As New ListItem()
        item.Value = "UploadSelectFile"
        item.Text = "文件上传选择控件"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlControlItems(ByVal __ctrl As ListItemCollection)
        __ctrl.Add(Me.__BuildControlNoneControlItem())
        __ctrl.Add(Me.__BuildControlSingleLineTextItem())
        __ctrl.Add(Me.__BuildControlMultiLineTextItem())
        __ctrl.Add(Me.__BuildControlPassWordTextItem())
        __ctrl.Add(Me.__BuildControlCheckBoxItem())
        __ctrl.Add(Me.__BuildControlCheckBoxListItem())
        __ctrl.Add(Me.__BuildControlRadioBoxListItem())
        __ctrl.Add(Me.__BuildControlDropDownListItem())
        __ctrl.Add(Me.__BuildControlListBoxItem())
        __ctrl.Add(Me.__BuildControlDateSelectBoxItem())
        __ctrl.Add(Me.__BuildControlTimeSelectBoxItem())
        __ctrl.Add(Me.__BuildControlEditorControlItem())
        __ctrl.Add(Me.__BuildControlUploadFileItem())
        __ctrl.Add(Me.__BuildControlUploadSelectFileItem())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldplControl() As DropDownList
        Dim list As New DropDownList()
        Me.dplControl = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "dplControl"
        list.Width = New Unit(135.0, UnitType.Pixel)
        CType(list, IAttributeAccessor).SetAttribute("onchange", "slectControl()")
        Me.__BuildControlControlItems(list.Items)
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldplControlTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Me.dplControlTip = span
        span.TemplateControl = Me
        span.ID = "dplControlTip"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlControlValidator() As Tordevik.Control.Validator.CustomClientValidator
        Dim validator As New Tordevik.Control.Validator.CustomClientValidator()
        validator.ClientFunction = "validateControls"
        validator.ErrorMessage = "请选择正确的控件"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlValidatorContainer5ssValidators(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.CustomClientValidator = Me.__BuildControlControlValidator()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer5ss() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer5ss = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = True
        container.ID = "ValidatorContainer5ss"
        container.Description = "与字段对应的控件"
        container.ControlToValidate = "dplControl"
        container.ContainerId = "sumMenu"
        Me.__BuildControlValidatorContainer5ssValidators(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtDefaultValue() As TextBox
        Dim box As New TextBox()
        Me.txtDefaultValue = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtDefaultValue"
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHorizontalItem() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "水平"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlVerticalItem() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "垂直"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlDirectoryItems(ByVal __ctrl As ListItemCollection)
        __ctrl.Add(Me.__BuildControlHorizontalItem())
        __ctrl.Add(Me.__BuildControlVerticalItem())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldplDirectory() As DropDownList
        Dim list As New DropDownList()
        Me.dplDirectory = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "dplDirectory"
        Me.__BuildControlDirectoryItems(list.Items)
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtNum() As TextBox
        Dim box As New TextBox()
        Me.txtNum = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtNum"
        box.Text = "0"
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSet() As Button
        Dim setButton As New Button()
        Me.btnSet = setButton
        setButton.TemplateControl = Me
        setButton.ApplyStyleSheetSkin(Me)
        setButton.ID = "btnSet"
        setButton.Text = "设 置"
        setButton.OnClientClick = "slectControl();"
        RemoveHandler setButton.Click, AddressOf MyBase.btnSet_Click
        AddHandler setButton.Click, AddressOf MyBase.btnSet_Click
        Return setButton
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtNumTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Me.txtNumTip = span
        span.TemplateControl = Me
        span.ID = "txtNumTip"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNumValidator() As Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As New Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "选项数目应为数字。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlValidatorContainer7Validators(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = Me.__BuildControlNumValidator()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer7() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer7 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = True
        container.ID = "ValidatorContainer7"
        container.Description = "选项数目,只能是数字"
        container.ControlToValidate = "txtNum"
        container.ContainerId = "sumMenu"
        Me.__BuildControlValidatorContainer7Validators(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlRowsListHeader(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <table cellpadding=""0"" cellspacing=""0"" width=""99%"" border=""0"" align=""center"" class=""tab1"">" & vbCrLf & "                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRowsListValueBox() As TextBox
        Dim box As New TextBox()
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtValue"
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRowsListTitleBox() As TextBox
        Dim box As New TextBox()
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtTitle"
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlRowsListItem(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(284042, 273, False))
        Dim valueBox As TextBox = Me.__BuildControlRowsListValueBox()
        parser.AddParsedSubObject(valueBox)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(284315, 337, False))
        Dim titleBox As TextBox = Me.__BuildControlRowsListTitleBox()
        parser.AddParsedSubObject(titleBox)
        parser.AddParsedSubObject(New LiteralControl("<span id=""txtTitleTip"" class=""msgNone"">选项显示名称</span>" & vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlRowsListFooter(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </table>" & vbCrLf & "                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrowsList() As Repeater
        Dim repeater As New Repeater()
        Me.rowsList = repeater
        repeater.TemplateControl = Me
        repeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlRowsListHeader))
        repeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlRowsListItem))
        repeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlRowsListFooter))
        repeater.ID = "rowsList"
        Return repeater
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtWidth() As TextBox
        Dim box As New TextBox()
        Me.txtWidth = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtWidth"
        box.Text = "0"
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtWidthTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Me.txtWidthTip = span
        span.TemplateControl = Me
        span.ID = "txtWidthTip"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlWidthValidator() As Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As New Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "请填写正确的宽度"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlValidatorContainer8Validators(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = Me.__BuildControlWidthValidator()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer8() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer8 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer8"
        container.Description = "宽度,只能是数字"
        container.ControlToValidate = "txtWidth"
        container.ContainerId = "sumMenu"
        Me.__BuildControlValidatorContainer8Validators(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtHeight() As TextBox
        Dim box As New TextBox()
        Me.txtHeight = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtHeight"
        box.Text = "0"
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtHeightTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Me.txtHeightTip = span
        span.TemplateControl = Me
        span.ID = "txtHeightTip"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHeightValidator() As Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As New Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "请填写正确的高度"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlValidatorContainer9Validators(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = Me.__BuildControlHeightValidator()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer9() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer9 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer9"
        container.Description = "高度,只能是数字"
        container.ControlToValidate = "txtHeight"
        container.ContainerId = "sumMenu"
        Me.__BuildControlValidatorContainer9Validators(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtUrl() As TextBox
        Dim box As New TextBox()
        Me.txtUrl = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtUrl"
        box.Width = New Unit(200.0, UnitType.Pixel)
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtMultiLine() As TextBox
        Dim box As New TextBox()
        Me.txtMultiLine = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtMultiLine"
        box.TextMode = TextBoxMode.MultiLine
        box.Height = New Unit(70.0, UnitType.Pixel)
        box.Width = New Unit(300.0, UnitType.Pixel)
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtDateDefaultValue() As TextBox
        Dim box As New TextBox()
        Me.txtDateDefaultValue = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtDateDefaultValue"
        CType(box, IAttributeAccessor).SetAttribute("class", "Wdate")
        CType(box, IAttributeAccessor).SetAttribute("onFocus", "WdatePicker({isShowClear:false,readOnly:true})")
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtTimeDefautValue() As TextBox
        Dim box As New TextBox()
        Me.txtTimeDefautValue = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtTimeDefautValue"
        box.Width = New Unit(170.0, UnitType.Pixel)
        CType(box, IAttributeAccessor).SetAttribute("class", "Wdate")
        CType(box, IAttributeAccessor).SetAttribute("onFocus", "WdatePicker({isShowClear:false,readOnly:true,dateFmt:'yyyy-MM-dd HH:mm:ss'})")
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPwd() As TextBox
        Dim box As New TextBox()
        Me.txtPwd = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtPwd"
        box.TextMode = TextBoxMode.Password
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtChkTitle() As TextBox
        Dim box As New TextBox()
        Me.txtChkTitle = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtChkTitle"
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtChkValue() As TextBox
        Dim box As New TextBox()
        Me.txtChkValue = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtChkValue"
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlcheckBox() As CheckBox
        Dim check As New CheckBox()
        Me.checkBox = check
        check.TemplateControl = Me
        check.ApplyStyleSheetSkin(Me)
        check.ID = "checkBox"
        Return check
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Tordevik.Control.Button
        Dim saveButton As New Tordevik.Control.Button()
        Me.btnSave = saveButton
        saveButton.TemplateControl = Me
        saveButton.ApplyStyleSheetSkin(Me)
        saveButton.ID = "btnSave"
        saveButton.EnableClientValidate = True
        saveButton.Text = "提 交"
        RemoveHandler saveButton.Click, AddressOf MyBase.btnSave_Click1
        AddHandler saveButton.Click, AddressOf MyBase.btnSave_Click1
        Return saveButton
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnReturn() As Tordevik.Control.Button
        Dim returnButton As New Tordevik.Control.Button()
        Me.btnReturn = returnButton
        returnButton.TemplateControl = Me
        returnButton.ApplyStyleSheetSkin(Me)
        returnButton.ID = "btnReturn"
        returnButton.EnableClientValidate = False
        returnButton.Text = "返 回"
        RemoveHandler returnButton.Click, AddressOf MyBase.btnReturn_Click
        AddHandler returnButton.Click, AddressOf MyBase.btnReturn_Click
        Return returnButton
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsumMenu() As Tordevik.Control.Validator.ValidatorSummary
        Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
        Me.sumMenu = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "sumMenu"
        Return summary
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.__BuildControltxtFieldLabel())
        parser.AddParsedSubObject(Me.__BuildControltxtFieldLabelTip())
        parser.AddParsedSubObject(Me.__BuildControlValidatorContainer1())
        parser.AddParsedSubObject(Me.__BuildControltxtFieldName())
        parser.AddParsedSubObject(Me.__BuildControlhiddenSchemaId())
        parser.AddParsedSubObject(Me.__BuildControltxtFieldNameTip())
        parser.AddParsedSubObject(Me.__BuildControlValidatorContainer2())
        parser.AddParsedSubObject(Me.__BuildControltxtSize())
        parser.AddParsedSubObject(Me.__BuildControltxtSizeTip())
        parser.AddParsedSubObject(Me.__BuildControlValidatorContainer3())
        parser.AddParsedSubObject(Me.__BuildControltxtSequence())
        parser.AddParsedSubObject(Me.__BuildControltxtSequenceTip())
        parser.AddParsedSubObject(Me.__BuildControlValidatorContainer4())
        parser.AddParsedSubObject(Me.__BuildControldropDataType())
        parser.AddParsedSubObject(Me.__BuildControltxtFormat())
        parser.AddParsedSubObject(Me.__BuildControltxtFormatTip())
        parser.AddParsedSubObject(Me.__BuildControltxtTooltip())
        parser.AddParsedSubObject(Me.__BuildControltxtTooltipTip())
        parser.AddParsedSubObject(Me.__BuildControlcheckFieldProperty())
        parser.AddParsedSubObject(Me.__BuildControldplControl())
        parser.AddParsedSubObject(Me.__BuildControldplControlTip())
        parser.AddParsedSubObject(Me.__BuildControlValidatorContainer5ss())
        parser.AddParsedSubObject(Me.__BuildControltxtDefaultValue())
        parser.AddParsedSubObject(Me.__BuildControldplDirectory())
        parser.AddParsedSubObject(Me.__BuildControltxtNum())
        parser.AddParsedSubObject(Me.__BuildControlbtnSet())
        parser.AddParsedSubObject(Me.__BuildControltxtNumTip())
        parser.AddParsedSubObject(Me.__BuildControlValidatorContainer7())
        parser.AddParsedSubObject(Me.__BuildControlrowsList())
        parser.AddParsedSubObject(Me.__BuildControltxtWidth())
        parser.AddParsedSubObject(Me.__BuildControltxtWidthTip())
        parser.AddParsedSubObject(Me.__BuildControlValidatorContainer8())
        parser.AddParsedSubObject(Me.__BuildControltxtHeight())
        parser.AddParsedSubObject(Me.__BuildControltxtHeightTip())
        parser.AddParsedSubObject(Me.__BuildControlValidatorContainer9())
        parser.AddParsedSubObject(Me.__BuildControltxtUrl())
        parser.AddParsedSubObject(Me.__BuildControltxtMultiLine())
        parser.AddParsedSubObject(Me.__BuildControltxtDateDefaultValue())
        parser.AddParsedSubObject(Me.__BuildControltxtTimeDefautValue())
        parser.AddParsedSubObject(Me.__BuildControltxtPwd())
        parser.AddParsedSubObject(Me.__BuildControltxtChkTitle())
        parser.AddParsedSubObject(Me.__BuildControltxtChkValue())
        parser.AddParsedSubObject(Me.__BuildControlcheckBox())
        parser.AddParsedSubObject(Me.__BuildControlbtnSave())
        parser.AddParsedSubObject(Me.__BuildControlbtnReturn())
        parser.AddParsedSubObject(Me.__BuildControlsumMenu())
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent2))
    End Sub

    Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "        function selectDataType(obj) {" & vbCrLf & "            switch (obj.value) {" & vbCrLf & "                case ""1"":" & vbCrLf & "                    $get(""formatTR"").style.display = """";" & vbCrLf & "                    $get(""")
        __w.Write(Me.txtDefaultValue.ClientID)
        __w.Write(""").value = """";" & vbCrLf & "                    $get(""")
        __w.Write(Me.txtFormat.ClientID)
        __w.Write(""").value = ""yyyy-MM-dd"";" & vbCrLf & "                    break;" & vbCrLf & "                case ""2"":" & vbCrLf & "                    $get(""formatTR"").style.display = ""none"";" & vbCrLf & "                    $get(""")
        __w.Write(Me.txtDefaultValue.ClientID)
        __w.Write(""").value = ""0"";" & vbCrLf & "                    $get(""")
        __w.Write(Me.txtFormat.ClientID)
        __w.Write(""").value = """";" & vbCrLf & "                    break;" & vbCrLf & "                case ""3"":" & vbCrLf & "                    $get(""formatTR"").style.display = """";" & vbCrLf & "                    $get(""")
        __w.Write(Me.txtDefaultValue.ClientID)
        __w.Write(""").value = ""0.0"";" & vbCrLf & "                    $get(""")
        __w.Write(Me.txtFormat.ClientID)
        __w.Write(""").value = """";" & vbCrLf & "                    break;" & vbCrLf & "                default:" & vbCrLf & "                    $get(""formatTR"").style.display = ""none"";" & vbCrLf & "                    $get(""")
        __w.Write(Me.txtDefaultValue.ClientID)
        __w.Write(""").value = """";" & vbCrLf & "                    $get(""")
        __w.Write(Me.txtFormat.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 284652, 390, False)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100"">" & vbCrLf & "                    字段名称" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(6).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 285042, 313, True)
        __w.Write(Me.txtFieldName.ClientID)
        __w.Write(""").value.trim();" & vbCrLf & "                        var id = $get(""")
        __w.Write(Me.hiddenSchemaId.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 285355, 521, False)
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(8).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(9).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100"">" & vbCrLf & "                    字段排序" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(10).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(11).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(12).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100"">" & vbCrLf & "                    数据类型" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(13).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 285876, 276, False)
        parameterContainer.Controls(14).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(15).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100"">" & vbCrLf & "                    工具提示" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(16).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(17).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100"">" & vbCrLf & "                    字段属性" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(18).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    字段控件" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(19).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(20).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(21).RenderControl(__w)
        __w.Write(vbCrLf & vbCrLf & "                    <script type=""text/javascript"">" & vbCrLf & "                        function validateControls() {" & vbCrLf & "                            var control = $get(""")
        __w.Write(Me.dplControl.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 286152, 573, False)
        parameterContainer.Controls(22).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 286725, 367, False)
        parameterContainer.Controls(23).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 287092, 279, False)
        parameterContainer.Controls(24).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(25).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(26).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(27).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr id=""dataRows"" style=""display: none"">" & vbCrLf & "                <td colspan=""3"">" & vbCrLf & "                    ")
        parameterContainer.Controls(28).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr id=""widthTD"" style=""display: none"">" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    宽度" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(29).RenderControl(__w)
        __w.Write("px ")
        parameterContainer.Controls(30).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(31).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr id=""heightTD"" style=""display: none"">" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    高度" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(32).RenderControl(__w)
        __w.Write("px ")
        parameterContainer.Controls(33).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(34).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr id=""fileUrl"" style=""display: none"">" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    默认值" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(35).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 287371, 348, False)
        parameterContainer.Controls(36).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 287719, 345, False)
        parameterContainer.Controls(37).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 288064, 336, False)
        parameterContainer.Controls(38).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 288400, 336, False)
        parameterContainer.Controls(39).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 288736, 332, False)
        parameterContainer.Controls(40).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 289068, 335, False)
        parameterContainer.Controls(41).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 289403, 342, False)
        parameterContainer.Controls(42).RenderControl(__w)
        __w.Write("<span id=""Span14"" class=""msgNone""> 选项默认值</span>" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
        parameterContainer.Controls(43).RenderControl(__w)
        __w.Write(vbCrLf & "            ")
        parameterContainer.Controls(44).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
        parameterContainer.Controls(45).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 289745, 1191, False)
        __w.Write(Me.dplControl.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 290936, 3331, True)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_personalizedform_itemadd_aspx)
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(admin_personalizedform_itemadd_aspx.__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(admin_personalizedform_itemadd_aspx.__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -655928786
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
