Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Tordevik.Control.Validator

Namespace Global.ASP
Public Class admin_personalizedform_schemaadd_aspx
    Inherits Global.Tordevik.Web.Manage.PersonalizedForm.schemaadd
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/PersonalizedForm/schemaadd.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/PersonalizedForm/schemaadd.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile 属性。
    '''</summary>
    '''<remarks>
    '''自动生成的属性。
    '''</remarks>
    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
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
    Protected Shadows ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt; <a href=""schemalist.aspx"">" & vbCrLf & "        自定义表单管理</a> &gt; 新增数据表单" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSchemaName() As TextBox
        Dim textBox As New TextBox()
        txtSchemaName = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtSchemaName"
        textBox.Width = New Unit(300.0R, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSchemaNameTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        txtSchemaNameTip = span
        span.TemplateControl = Me
        span.ID = "txtSchemaNameTip"
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As InputStringClientValidator
        Dim validator As New InputStringClientValidator()
        validator.LowerBound = 0
        validator.UpperBound = 20
        validator.ErrorMessage = "请输入正确的表单名称"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputStringClientValidator = __BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As ValidatorContainer
        Dim container As New ValidatorContainer()
        ValidatorContainer1 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer1"
        container.Width = New Unit(150.0R, UnitType.Pixel)
        container.ContainerId = "sumMenu"
        container.Description = " 表单名称以为中文或者英文、数字"
        container.Nullable = False
        container.ControlToValidate = "txtSchemaName"
        __BuildControl__control2(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtTableName() As TextBox
        Dim textBox As New TextBox()
        txtTableName = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtTableName"
        textBox.Width = New Unit(300.0R, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtTableNameTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        txtTableNameTip = span
        span.TemplateControl = Me
        span.ID = "txtTableNameTip"
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As InputStringClientValidator
        Dim validator As New InputStringClientValidator()
        validator.Regex = "^[a-zA-Z][a-zA-Z0-9_]{0,127}$"
        validator.UpperBound = 128
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As AjaxClientValidator
        Dim validator As New AjaxClientValidator()
        validator.Url = "../service/personalizedform.asmx/PersonalizeTableNameIsExists"
        validator.BeforeAjaxCall = "checkbeforeAjaxCall_tableName"
        validator.Callback = "checkfun_tableName"
        validator.ErrorMessage = "数据表名称已经存在"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As ClientValidatorCollection)
        Dim lengthValidator As InputStringClientValidator = __BuildControl__control5()
        __ctrl.Add(lengthValidator)
        Dim ajaxValidator As AjaxClientValidator = __BuildControl__control6()
        __ctrl.Add(ajaxValidator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer2() As ValidatorContainer
        Dim container As New ValidatorContainer()
        ValidatorContainer2 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer2"
        container.Width = New Unit(150.0R, UnitType.Pixel)
        container.ContainerId = "sumMenu"
        container.Nullable = False
        container.Description = "以字母开头，可以包含字母、数字、下划线"
        container.ControlToValidate = "txtTableName"
        __BuildControl__control4(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxDescription() As TextBox
        Dim textBox As New TextBox()
        TextBoxDescription = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "TextBoxDescription"
        textBox.Width = New Unit(500.0R, UnitType.Pixel)
        textBox.TextMode = TextBoxMode.MultiLine
        textBox.Height = New Unit(80.0R, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxDescriptionTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        TextBoxDescriptionTip = span
        span.TemplateControl = Me
        span.ID = "TextBoxDescriptionTip"
        CType(span, IAttributeAccessor).SetAttribute("class", "msgNormal")
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As InputStringClientValidator
        Dim validator As New InputStringClientValidator()
        validator.LowerBound = 0
        validator.UpperBound = 500
        validator.ErrorMessage = "请输入正确的表单说明"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputStringClientValidator = __BuildControl__control8()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer4() As ValidatorContainer
        Dim container As New ValidatorContainer()
        ValidatorContainer4 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer4"
        container.Width = New Unit(150.0R, UnitType.Pixel)
        container.ContainerId = "sumMenu"
        container.Description = "在此填入帮助用户填写表单的描述信息"
        container.ControlToValidate = "TextBoxDescription"
        __BuildControl__control7(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As ListItem
        Dim item As New ListItem()
        item.Text = "开放浏览"
        item.Value = "0"
        CType(item, IAttributeAccessor).SetAttribute("onclick", "changePurviewType(this)")
        item.Selected = True
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As ListItem
        Dim item As New ListItem()
        item.Text = "要求登录"
        item.Value = "1"
        CType(item, IAttributeAccessor).SetAttribute("onclick", "changePurviewType(this)")
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As ListItem
        Dim item As New ListItem()
        item.Text = "指定用户组"
        item.Value = "2"
        CType(item, IAttributeAccessor).SetAttribute("onclick", "changePurviewType(this)")
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As ListItemCollection)
        Dim openItem As ListItem = __BuildControl__control10()
        __ctrl.Add(openItem)
        Dim loginItem As ListItem = __BuildControl__control11()
        __ctrl.Add(loginItem)
        Dim groupItem As ListItem = __BuildControl__control12()
        __ctrl.Add(groupItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldropPurviewType() As RadioButtonList
        Dim list As New RadioButtonList()
        dropPurviewType = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "dropPurviewType"
        list.RepeatDirection = RepeatDirection.Horizontal
        list.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control9(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldropUserGroup() As CheckBoxList
        Dim list As New CheckBoxList()
        dropUserGroup = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "dropUserGroup"
        list.RepeatLayout = RepeatLayout.Flow
        list.RepeatDirection = RepeatDirection.Horizontal
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFormPath() As TextBox
        Dim textBox As New TextBox()
        txtFormPath = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtFormPath"
        textBox.Width = New Unit(300.0R, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFormPathTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        txtFormPathTip = span
        span.TemplateControl = Me
        span.ID = "txtFormPathTip"
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As InputStringClientValidator
        Dim validator As New InputStringClientValidator()
        validator.LowerBound = 1
        validator.ErrorMessage = "请输入正确的表单模板路径"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputStringClientValidator = __BuildControl__control14()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer3() As ValidatorContainer
        Dim container As New ValidatorContainer()
        ValidatorContainer3 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer3"
        container.Width = New Unit(150.0R, UnitType.Pixel)
        container.ContainerId = "sumMenu"
        container.Description = "为表单指定显示模板"
        container.ControlToValidate = "txtFormPath"
        container.Nullable = False
        __BuildControl__control13(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFormSucessSchema() As TextBox
        Dim textBox As New TextBox()
        txtFormSucessSchema = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtFormSucessSchema"
        textBox.Width = New Unit(300.0R, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFormSucessSchemaTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        txtFormSucessSchemaTip = span
        span.TemplateControl = Me
        span.ID = "txtFormSucessSchemaTip"
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As InputStringClientValidator
        Dim validator As New InputStringClientValidator()
        validator.LowerBound = 1
        validator.ErrorMessage = "请输入正确的表单模板路径"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control15(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputStringClientValidator = __BuildControl__control16()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer5() As ValidatorContainer
        Dim container As New ValidatorContainer()
        ValidatorContainer5 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer5"
        container.Width = New Unit(150.0R, UnitType.Pixel)
        container.ContainerId = "sumMenu"
        container.Description = "为表单提交完成时显示内容指定模板"
        container.ControlToValidate = "txtFormSucessSchema"
        container.Nullable = False
        __BuildControl__control15(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFormFaultSchema() As TextBox
        Dim textBox As New TextBox()
        txtFormFaultSchema = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtFormFaultSchema"
        textBox.Width = New Unit(300.0R, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFormFaultSchemaTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        txtFormFaultSchemaTip = span
        span.TemplateControl = Me
        span.ID = "txtFormFaultSchemaTip"
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As InputStringClientValidator
        Dim validator As New InputStringClientValidator()
        validator.LowerBound = 1
        validator.ErrorMessage = "请输入正确的表单模板路径"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputStringClientValidator = __BuildControl__control18()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer6() As ValidatorContainer
        Dim container As New ValidatorContainer()
        ValidatorContainer6 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer6"
        container.Width = New Unit(150.0R, UnitType.Pixel)
        container.ContainerId = "sumMenu"
        container.Description = "为表单提交失败时显示内容指定模板"
        container.ControlToValidate = "txtFormFaultSchema"
        container.Nullable = False
        __BuildControl__control17(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Global.Tordevik.Control.Button
        Dim saveButton As New Global.Tordevik.Control.Button()
        btnSave = saveButton
        saveButton.TemplateControl = Me
        saveButton.ApplyStyleSheetSkin(Me)
        saveButton.ID = "btnSave"
        saveButton.EnableClientValidate = True
        saveButton.Text = "提 交"
        RemoveHandler saveButton.Click, AddressOf MyBase.btnSave_Click1
        AddHandler saveButton.Click, AddressOf MyBase.btnSave_Click1
        Return saveButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnReturn() As Global.Tordevik.Control.Button
        Dim returnButton As New Global.Tordevik.Control.Button()
        btnReturn = returnButton
        returnButton.TemplateControl = Me
        returnButton.ApplyStyleSheetSkin(Me)
        returnButton.ID = "btnReturn"
        returnButton.EnableClientValidate = False
        returnButton.Text = "返 回"
        RemoveHandler returnButton.Click, AddressOf MyBase.btnReturn_Click
        AddHandler returnButton.Click, AddressOf MyBase.btnReturn_Click
        Return returnButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlsumMenu() As ValidatorSummary
        Dim summary As New ValidatorSummary()
        sumMenu = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "sumMenu"
        Return summary
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim schemaNameBox As TextBox = __BuildControltxtSchemaName()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(schemaNameBox)
        Dim schemaNameTip As HtmlGenericControl = __BuildControltxtSchemaNameTip()
        parser.AddParsedSubObject(schemaNameTip)
        Dim schemaNameValidator As ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(schemaNameValidator)
        Dim tableNameBox As TextBox = __BuildControltxtTableName()
        parser.AddParsedSubObject(tableNameBox)
        Dim tableNameTip As HtmlGenericControl = __BuildControltxtTableNameTip()
        parser.AddParsedSubObject(tableNameTip)
        Dim tableNameValidator As ValidatorContainer = __BuildControlValidatorContainer2()
        parser.AddParsedSubObject(tableNameValidator)
        Dim descriptionBox As TextBox = __BuildControlTextBoxDescription()
        parser.AddParsedSubObject(descriptionBox)
        Dim descriptionTip As HtmlGenericControl = __BuildControlTextBoxDescriptionTip()
        parser.AddParsedSubObject(descriptionTip)
        Dim descriptionValidator As ValidatorContainer = __BuildControlValidatorContainer4()
        parser.AddParsedSubObject(descriptionValidator)
        Dim purviewTypeList As RadioButtonList = __BuildControldropPurviewType()
        parser.AddParsedSubObject(purviewTypeList)
        Dim userGroupList As CheckBoxList = __BuildControldropUserGroup()
        parser.AddParsedSubObject(userGroupList)
        Dim formPathBox As TextBox = __BuildControltxtFormPath()
        parser.AddParsedSubObject(formPathBox)
        Dim formPathTip As HtmlGenericControl = __BuildControltxtFormPathTip()
        parser.AddParsedSubObject(formPathTip)
        Dim formPathValidator As ValidatorContainer = __BuildControlValidatorContainer3()
        parser.AddParsedSubObject(formPathValidator)
        Dim successSchemaBox As TextBox = __BuildControltxtFormSucessSchema()
        parser.AddParsedSubObject(successSchemaBox)
        Dim successSchemaTip As HtmlGenericControl = __BuildControltxtFormSucessSchemaTip()
        parser.AddParsedSubObject(successSchemaTip)
        Dim successSchemaValidator As ValidatorContainer = __BuildControlValidatorContainer5()
        parser.AddParsedSubObject(successSchemaValidator)
        Dim faultSchemaBox As TextBox = __BuildControltxtFormFaultSchema()
        parser.AddParsedSubObject(faultSchemaBox)
        Dim faultSchemaTip As HtmlGenericControl = __BuildControltxtFormFaultSchemaTip()
        parser.AddParsedSubObject(faultSchemaTip)
        Dim faultSchemaValidator As ValidatorContainer = __BuildControlValidatorContainer6()
        parser.AddParsedSubObject(faultSchemaValidator)
        Dim saveButton As Global.Tordevik.Control.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        Dim returnButton As Global.Tordevik.Control.Button = __BuildControlbtnReturn()
        parser.AddParsedSubObject(returnButton)
        Dim menuSummary As ValidatorSummary = __BuildControlsumMenu()
        parser.AddParsedSubObject(menuSummary)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent2))
    End Sub

    Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        MyBase.WriteUTF8ResourceString(__w, 264412, 305, False)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100"">" & vbCrLf & "                    数据库表名" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(5).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 264717, 313, True)
        __w.Write(txtTableName.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 265030, 513, False)
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(8).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    浏览权限" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(9).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 265543, 1318, False)
        parameterContainer.Controls(10).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 266861, 443, False)
        parameterContainer.Controls(11).RenderControl(__w)
        __w.Write(vbCrLf & "                    <img alt=""请选择"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectTempleFile()"" />" & vbCrLf & "                    ")
        parameterContainer.Controls(12).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(13).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 267304, 329, False)
        __w.Write(txtFormPath.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 267633, 302, False)
        parameterContainer.Controls(14).RenderControl(__w)
        __w.Write(vbCrLf & "                    <img alt=""请选择"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectTempleFile1()"" />" & vbCrLf & "                    ")
        parameterContainer.Controls(15).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(16).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 267935, 332, False)
        __w.Write(txtFormSucessSchema.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 268267, 304, False)
        parameterContainer.Controls(17).RenderControl(__w)
        __w.Write(vbCrLf & "                    <img alt=""请选择"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectTempleFile2()"" />" & vbCrLf & "                    ")
        parameterContainer.Controls(18).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(19).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 268571, 332, False)
        __w.Write(txtFormFaultSchema.ClientID)
        __w.Write(""").value = path;" & vbCrLf & "                        }" & vbCrLf & "                    </script>" & vbCrLf & vbCrLf & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
        parameterContainer.Controls(20).RenderControl(__w)
        __w.Write(vbCrLf & "            ")
        parameterContainer.Controls(21).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
        parameterContainer.Controls(22).RenderControl(__w)
        __w.Write(vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_personalizedform_schemaadd_aspx)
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
        Return 1356448927
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal httpContext As HttpContext)
        MyBase.ProcessRequest(httpContext)
    End Sub
End Class
End Namespace
