' Builds and renders the admin page for editing a personalized form schema. It collects a name, a
' description, a view permission, user groups and three template paths, then offers save and
' return buttons. The first constructor call loads a shared string resource and dependency list
' that every later instance reuses. FrameworkInitialize points the base class at that resource,
' builds the control tree and registers the dependencies, in that order. The tree fills two
' master-page placeholders. __BuildControlContent2 adds 21 controls in a fixed order, and
' __RenderContent2 writes them back by index between blocks of static markup. The base class
' handles both button clicks.
Imports Tordevik.Web
Imports Tordevik.Web.Manage
Namespace Global.ASP
Public Class admin_personalizedform_schemaedit_aspx
    Inherits Tordevik.Web.Manage.PersonalizedForm.schemaedit
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' These three fields are shared by every instance in the application domain. The first
    ''' constructor call fills them, and all later page instances reuse the same values.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' The virtual path is set on every instance before the shared check, so each request's
        ' page knows its own location even when the shared setup is skipped.
        MyBase.AppRelativeVirtualPath = "~/admin/PersonalizedForm/schemaedit.aspx"
        ' Only the first instance reads the string resource and wraps the dependency list. After
        ' __initialized becomes True, later constructors skip this block.
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' In VB the bound is the last index, so dependencies(3) holds four entries, indexes 0
            ' to 3. That is the page, both master pages and the footer user control.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/PersonalizedForm/schemaedit.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' The wrapped list is kept in a shared field. FrameworkInitialize passes it to
            ' AddWrappedFileDependencies on every request.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            ' CType throws InvalidCastException if the context profile is some other profile type.
            ' A Nothing profile comes back as Nothing.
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
        ' This text is a breadcrumb for the "navigator" placeholder. Its link goes back to
        ' schemalist.aspx.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt; <a href=""schemalist.aspx"">" & vbCrLf & "        自定义表单管理</a> &gt; 修改数据表单" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSchemaName() As System.Web.UI.WebControls.TextBox
        Dim textBox As New System.Web.UI.WebControls.TextBox()
        ' The new box is stored in the inherited field before it is configured, so base-class code
        ' that reads txtSchemaName gets this exact instance.
        txtSchemaName = textBox
        textBox.TemplateControl = Me
        ' The stylesheet skin is applied before ID and Width are set, so these explicit values
        ' override whatever the skin supplies.
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtSchemaName"
        textBox.Width = New System.Web.UI.WebControls.Unit(300.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhiddenSchemaId() As System.Web.UI.WebControls.HiddenField
        Dim hidden As New System.Web.UI.WebControls.HiddenField()
        ' Unlike the visible inputs, the hidden field has no skin applied. It only carries a value
        ' through postbacks.
        hiddenSchemaId = hidden
        hidden.TemplateControl = Me
        hidden.ID = "hiddenSchemaId"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSchemaNameTip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim span As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtSchemaNameTip = span
        span.TemplateControl = Me
        span.ID = "txtSchemaNameTip"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        ' The schema name takes bounds of 1 and 50. The error text is shown when the input falls
        ' outside them.
        validator.LowerBound = 1
        validator.UpperBound = 50
        validator.ErrorMessage = "请输入正确的表单名称"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        ' Each validator builder returns a single configured validator, and this helper puts it
        ' into the container's Validators collection.
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer1 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer1"
        container.Width = New System.Web.UI.WebControls.Unit(150.0R, System.Web.UI.WebControls.UnitType.Pixel)
        ' ContainerId "sumMenu" must match the ID given to the summary control in
        ' __BuildControlsumMenu. All four validator containers use this same string, so renaming
        ' the summary means changing all of them.
        container.ContainerId = "sumMenu"
        container.Description = " 表单名称以为中文或者英文、数字"
        ' The name field is marked not nullable. The description container (ValidatorContainer4)
        ' is the only one of the four that leaves Nullable unset.
        container.Nullable = False
        ' ControlToValidate refers to the text box by its ID string, so this must stay equal to
        ' the ID set in __BuildControltxtSchemaName.
        container.ControlToValidate = "txtSchemaName"
        __BuildControl__control2(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxDescription() As System.Web.UI.WebControls.TextBox
        Dim textBox As New System.Web.UI.WebControls.TextBox()
        TextBoxDescription = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "TextBoxDescription"
        textBox.Width = New System.Web.UI.WebControls.Unit(500.0R, System.Web.UI.WebControls.UnitType.Pixel)
        textBox.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
        textBox.Height = New System.Web.UI.WebControls.Unit(80.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxDescriptionTip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim span As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        TextBoxDescriptionTip = span
        span.TemplateControl = Me
        span.ID = "TextBoxDescriptionTip"
        ' The description tip is the only tip span given a CSS class, "msgNormal". The other three
        ' tip spans render without one.
        CType(span, System.Web.UI.IAttributeAccessor).SetAttribute("class", "msgNormal")
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        ' A lower bound of 0 allows an empty description. The upper bound is 500, against 50 for
        ' the name.
        validator.LowerBound = 0
        validator.UpperBound = 500
        validator.ErrorMessage = "请输入正确的表单说明"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control5()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer4() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer4 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer4"
        container.Width = New System.Web.UI.WebControls.Unit(150.0R, System.Web.UI.WebControls.UnitType.Pixel)
        container.ContainerId = "sumMenu"
        container.Description = "在此填入帮助用户填写表单的描述信息"
        container.ControlToValidate = "TextBoxDescription"
        __BuildControl__control4(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As System.Web.UI.WebControls.ListItem
        Dim item As New System.Web.UI.WebControls.ListItem()
        item.Text = "开放浏览"
        item.Value = "0"
        ' Each option gets the same client onclick, changePurviewType(this), so the browser can
        ' react to the chosen permission before any postback.
        CType(item, System.Web.UI.IAttributeAccessor).SetAttribute("onclick", "changePurviewType(this)")
        ' The open option, value "0", is selected by default. If the base class sets no other
        ' value, a new form is posted as open.
        item.Selected = True
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As System.Web.UI.WebControls.ListItem
        Dim item As New System.Web.UI.WebControls.ListItem()
        item.Text = "要求登录"
        item.Value = "1"
        CType(item, System.Web.UI.IAttributeAccessor).SetAttribute("onclick", "changePurviewType(this)")
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As System.Web.UI.WebControls.ListItem
        Dim item As New System.Web.UI.WebControls.ListItem()
        item.Text = "指定用户组"
        item.Value = "2"
        CType(item, System.Web.UI.IAttributeAccessor).SetAttribute("onclick", "changePurviewType(this)")
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
        ' The order of these adds fixes the list positions: open, login required and specified
        ' user group. These match values "0", "1" and "2".
        Dim openItem As System.Web.UI.WebControls.ListItem = __BuildControl__control7()
        __ctrl.Add(openItem)
        Dim loginItem As System.Web.UI.WebControls.ListItem = __BuildControl__control8()
        __ctrl.Add(loginItem)
        Dim groupItem As System.Web.UI.WebControls.ListItem = __BuildControl__control9()
        __ctrl.Add(groupItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldropPurviewType() As System.Web.UI.WebControls.RadioButtonList
        Dim list As New System.Web.UI.WebControls.RadioButtonList()
        dropPurviewType = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "dropPurviewType"
        ' With three columns and exactly three items, all options render on a single horizontal
        ' row.
        list.RepeatColumns = 3
        list.RepeatDirection = System.Web.UI.WebControls.RepeatDirection.Horizontal
        list.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
        __BuildControl__control6(list.Items)
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldropUserGroup() As System.Web.UI.WebControls.CheckBoxList
        Dim list As New System.Web.UI.WebControls.CheckBoxList()
        dropUserGroup = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "dropUserGroup"
        list.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
        list.RepeatDirection = System.Web.UI.WebControls.RepeatDirection.Horizontal
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFormPath() As System.Web.UI.WebControls.TextBox
        Dim textBox As New System.Web.UI.WebControls.TextBox()
        txtFormPath = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtFormPath"
        textBox.Width = New System.Web.UI.WebControls.Unit(300.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFormPathTip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim span As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtFormPathTip = span
        span.TemplateControl = Me
        span.ID = "txtFormPathTip"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        ' The template path must be at least 1 long. No upper bound is set, unlike the name and
        ' description validators.
        validator.LowerBound = 1
        validator.ErrorMessage = "请输入正确的表单模板路径"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control11()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer3() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer3 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer3"
        container.Width = New System.Web.UI.WebControls.Unit(150.0R, System.Web.UI.WebControls.UnitType.Pixel)
        container.ContainerId = "sumMenu"
        container.Description = "为表单指定显示模板"
        container.ControlToValidate = "txtFormPath"
        container.Nullable = False
        __BuildControl__control10(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFormSucessSchema() As System.Web.UI.WebControls.TextBox
        Dim textBox As New System.Web.UI.WebControls.TextBox()
        txtFormSucessSchema = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtFormSucessSchema"
        textBox.Width = New System.Web.UI.WebControls.Unit(300.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFormSucessSchemaTip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim span As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtFormSucessSchemaTip = span
        span.TemplateControl = Me
        span.ID = "txtFormSucessSchemaTip"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.LowerBound = 1
        ' The success and failure template validators reuse the same error text as the form
        ' template path.
        validator.ErrorMessage = "请输入正确的表单模板路径"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control12(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control13()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer5() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer5 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer5"
        container.Width = New System.Web.UI.WebControls.Unit(150.0R, System.Web.UI.WebControls.UnitType.Pixel)
        container.ContainerId = "sumMenu"
        container.Description = "为表单提交完成时显示内容指定模板"
        container.ControlToValidate = "txtFormSucessSchema"
        container.Nullable = False
        __BuildControl__control12(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFormFaultSchema() As System.Web.UI.WebControls.TextBox
        Dim textBox As New System.Web.UI.WebControls.TextBox()
        txtFormFaultSchema = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtFormFaultSchema"
        textBox.Width = New System.Web.UI.WebControls.Unit(300.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFormFaultSchemaTip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim span As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtFormFaultSchemaTip = span
        span.TemplateControl = Me
        span.ID = "txtFormFaultSchemaTip"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.LowerBound = 1
        validator.ErrorMessage = "请输入正确的表单模板路径"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control15()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer6() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer6 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer6"
        container.Width = New System.Web.UI.WebControls.Unit(150.0R, System.Web.UI.WebControls.UnitType.Pixel)
        container.ContainerId = "sumMenu"
        container.Description = "为表单提交失败时显示内容指定模板"
        container.ControlToValidate = "txtFormFaultSchema"
        container.Nullable = False
        __BuildControl__control14(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Tordevik.Control.Button
        Dim button As New Tordevik.Control.Button()
        btnSave = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnSave"
        ' Client validation runs before this button posts. The return button sets False, so it can
        ' post back even when the fields are invalid.
        button.EnableClientValidate = True
        button.Text = "提 交"
        ' Removing before adding keeps btnSave_Click1 subscribed only once. On a freshly created
        ' button the removal does nothing.
        RemoveHandler button.Click, AddressOf MyBase.btnSave_Click1
        AddHandler button.Click, AddressOf MyBase.btnSave_Click1
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnReturn() As Tordevik.Control.Button
        Dim button As New Tordevik.Control.Button()
        btnReturn = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnReturn"
        button.EnableClientValidate = False
        button.Text = "返 回"
        RemoveHandler button.Click, AddressOf MyBase.btnReturn_Click
        AddHandler button.Click, AddressOf MyBase.btnReturn_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsumMenu() As Tordevik.Control.Validator.ValidatorSummary
        Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
        ' The summary is stored in the sumMenu field. Its ID is the target of every validator
        ' container's ContainerId.
        sumMenu = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "sumMenu"
        Return summary
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        ' The order of these AddParsedSubObject calls sets each child's index, and
        ' __RenderContent2 depends on it. For example, txtSchemaName is 0, hiddenSchemaId is 1,
        ' dropPurviewType is 7, dropUserGroup is 8, btnSave is 18 and sumMenu is 20. Inserting or
        ' removing one control shifts every later index and misplaces the rendered markup.
        Dim schemaNameBox As System.Web.UI.WebControls.TextBox = __BuildControltxtSchemaName()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(schemaNameBox)
        Dim schemaIdField As System.Web.UI.WebControls.HiddenField = __BuildControlhiddenSchemaId()
        parser.AddParsedSubObject(schemaIdField)
        Dim schemaNameTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtSchemaNameTip()
        parser.AddParsedSubObject(schemaNameTip)
        Dim schemaNameValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(schemaNameValidator)
        Dim descriptionBox As System.Web.UI.WebControls.TextBox = __BuildControlTextBoxDescription()
        parser.AddParsedSubObject(descriptionBox)
        Dim descriptionTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControlTextBoxDescriptionTip()
        parser.AddParsedSubObject(descriptionTip)
        Dim descriptionValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer4()
        parser.AddParsedSubObject(descriptionValidator)
        Dim purviewTypeList As System.Web.UI.WebControls.RadioButtonList = __BuildControldropPurviewType()
        parser.AddParsedSubObject(purviewTypeList)
        Dim userGroupList As System.Web.UI.WebControls.CheckBoxList = __BuildControldropUserGroup()
        parser.AddParsedSubObject(userGroupList)
        Dim formPathBox As System.Web.UI.WebControls.TextBox = __BuildControltxtFormPath()
        parser.AddParsedSubObject(formPathBox)
        Dim formPathTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtFormPathTip()
        parser.AddParsedSubObject(formPathTip)
        Dim formPathValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer3()
        parser.AddParsedSubObject(formPathValidator)
        Dim successBox As System.Web.UI.WebControls.TextBox = __BuildControltxtFormSucessSchema()
        parser.AddParsedSubObject(successBox)
        Dim successTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtFormSucessSchemaTip()
        parser.AddParsedSubObject(successTip)
        Dim successValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer5()
        parser.AddParsedSubObject(successValidator)
        Dim faultBox As System.Web.UI.WebControls.TextBox = __BuildControltxtFormFaultSchema()
        parser.AddParsedSubObject(faultBox)
        Dim faultTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtFormFaultSchemaTip()
        parser.AddParsedSubObject(faultTip)
        Dim faultValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer6()
        parser.AddParsedSubObject(faultValidator)
        Dim saveButton As Tordevik.Control.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        Dim returnButton As Tordevik.Control.Button = __BuildControlbtnReturn()
        parser.AddParsedSubObject(returnButton)
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumMenu()
        parser.AddParsedSubObject(summary)
        ' The custom render delegate replaces normal child rendering. Children appear only where
        ' __RenderContent2 calls RenderControl on them, placed between fixed markup fragments.
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __RenderContent2))
    End Sub

    Private Sub __RenderContent2(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        ' WriteUTF8ResourceString copies a span of the shared string resource, given by offset and
        ' length, into the output. This works only because FrameworkInitialize set the resource
        ' pointer beforehand.
        MyBase.WriteUTF8ResourceString(__w, 279211, 305, False)
        ' Indexes 0 to 3 are the name box, the hidden schema id, the name tip and the name
        ' validator container, written in the same row.
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100"">" & vbCrLf & "                    表单说明" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    浏览权限" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Index 7 is the permission radio list and index 8 the user group list. They are separated
        ' by a resource block.
        parameterContainer.Controls(7).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 279516, 1318, False)
        parameterContainer.Controls(8).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 280834, 442, False)
        parameterContainer.Controls(9).RenderControl(__w)
        ' Each of the three template path boxes is followed by an image whose onclick calls its
        ' own chooser: selectTempleFile, selectTempleFile1 or selectTempleFile2.
        __w.Write(vbCrLf & "                    <img alt=""请选择"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectTempleFile()"" />" & vbCrLf & "                    ")
        parameterContainer.Controls(10).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(11).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 281276, 329, False)
        ' The rendered ClientID of the form path box is placed into the output between two
        ' resource blocks, so page script can reach the box by its final ID. The master page's
        ' naming containers change that ID from the plain "txtFormPath".
        __w.Write(txtFormPath.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 281605, 302, False)
        parameterContainer.Controls(12).RenderControl(__w)
        __w.Write(vbCrLf & "                    <img alt=""请选择"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectTempleFile1()"" />" & vbCrLf & "                    ")
        parameterContainer.Controls(13).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(14).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 281907, 332, False)
        ' The same ClientID splice is used for the success template box, between its own pair of
        ' resource blocks.
        __w.Write(txtFormSucessSchema.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 282239, 304, False)
        parameterContainer.Controls(15).RenderControl(__w)
        __w.Write(vbCrLf & "                    <img alt=""请选择"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectTempleFile2()"" />" & vbCrLf & "                    ")
        parameterContainer.Controls(16).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(17).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 282543, 332, False)
        ' For the failure template box, the literal that follows closes a script statement that
        ' assigns a chosen path to this box's value.
        __w.Write(txtFormFaultSchema.ClientID)
        __w.Write(""").value = path;" & vbCrLf & "                        }" & vbCrLf & "                    </script>" & vbCrLf & vbCrLf & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
        ' Indexes 18 and 19 are the save and return buttons inside the submit wrapper. Index 20,
        ' the validator summary, is written after the wrapper closes.
        parameterContainer.Controls(18).RenderControl(__w)
        __w.Write(vbCrLf & "            ")
        parameterContainer.Controls(19).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
        parameterContainer.Controls(20).RenderControl(__w)
        __w.Write(vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_personalizedform_schemaedit_aspx)
        ' "../form.master" is resolved against the page at ~/admin/PersonalizedForm, giving
        ' ~/admin/form.master, one of the files in the dependency list.
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        ' Culture is initialized before the content templates are added.
        Me.InitializeCulture()
        ' The keys "navigator" and "content" must match placeholder IDs in the master page chain,
        ' or the page will fail when the master is applied. The templates are stored here and run
        ' only when the master instantiates them.
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' These two newline literals are the only top-level children. Content pages allow nothing
        ' but whitespace outside their content templates.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The order here matters. The resource pointer must be set before anything writes resource
        ' strings. After that the tree is built, then the shared dependency list is attached to
        ' this instance.
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1320543298
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' This only forwards to the base implementation, which runs the full page lifecycle,
        ' including FrameworkInitialize and the render delegate set above.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
