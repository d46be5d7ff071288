Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class admin_accessorieserver_updateaccessorieserver_aspx
    Inherits Tordevik.Web.Manage.Accessories.updateserver
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/AccessorieServer/updateaccessorieserver.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/AccessorieServer/updateaccessorieserver.aspx"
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
    Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;<a href=""accessorieserverlist.aspx"">附件位置管理</a> &gt;修改位置" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtServerName() As Tordevik.Control.TextBox
        Dim textBox As New Tordevik.Control.TextBox()
        txtServerName = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtServerName"
        textBox.MaxLength = 50
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtServerNameTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        txtServerNameTip = span
        span.TemplateControl = Me
        span.ID = "txtServerNameTip"
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "位置名称不能为空。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer1 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer1"
        container.ControlToValidate = "txtServerName"
        container.ContainerId = "sumServerSetting"
        __BuildControl__control2(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtServerUrl() As Tordevik.Control.TextBox
        Dim textBox As New Tordevik.Control.TextBox()
        txtServerUrl = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtServerUrl"
        textBox.MaxLength = 500
        textBox.Width = New Unit(300.0R, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtServerUrlTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        txtServerUrlTip = span
        span.TemplateControl = Me
        span.ID = "txtServerUrlTip"
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "虚拟路径不能为空。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control5()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer3() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer3 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer3"
        container.ControlToValidate = "txtServerUrl"
        container.ContainerId = "sumServerSetting"
        __BuildControl__control4(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "textright")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 100px")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    站点物理路径：" & vbCrLf & "                "))
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPhysicalPath() As Tordevik.Control.TextBox
        Dim textBox As New Tordevik.Control.TextBox()
        txtPhysicalPath = textBox
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtPhysicalPath"
        textBox.Width = New Unit(300.0R, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPhysicalPathTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        txtPhysicalPathTip = span
        span.ID = "txtPhysicalPathTip"
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "物理路径不能为空。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control10()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer2() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer2 = container
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer2"
        container.ControlToValidate = "txtPhysicalPath"
        container.ContainerId = "sumServerSetting"
        __BuildControl__control9(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim physicalPath As Tordevik.Control.TextBox = __BuildControltxtPhysicalPath()
        parser.AddParsedSubObject(physicalPath)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim physicalPathTip As HtmlGenericControl = __BuildControltxtPhysicalPathTip()
        parser.AddParsedSubObject(physicalPathTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim physicalPathValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer2()
        parser.AddParsedSubObject(physicalPathValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As HtmlTableCellCollection)
        Dim labelCell As HtmlTableCell = __BuildControl__control7()
        __ctrl.Add(labelCell)
        Dim inputCell As HtmlTableCell = __BuildControl__control8()
        __ctrl.Add(inputCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltrphysicalPath() As HtmlTableRow
        Dim row As New HtmlTableRow()
        trphysicalPath = row
        row.TemplateControl = Me
        row.ID = "trphysicalPath"
        __BuildControl__control6(row.Cells)
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "是"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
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
    Private Function __BuildControlDropDownListIsDefault() As DropDownList
        Dim list As New DropDownList()
        DropDownListIsDefault = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "DropDownListIsDefault"
        __BuildControl__control11(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Tordevik.Control.Button
        Dim button As New Tordevik.Control.Button()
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

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Tordevik.Control.Button
        Dim button As New Tordevik.Control.Button()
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

    <DebuggerNonUserCode()>
    Private Function __BuildControlsumServerSetting() As Tordevik.Control.Validator.ValidatorSummary
        Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
        sumServerSetting = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "sumServerSetting"
        Return summary
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(167992, 296, False))
        Dim serverName As Tordevik.Control.TextBox = __BuildControltxtServerName()
        parser.AddParsedSubObject(serverName)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim serverNameTip As HtmlGenericControl = __BuildControltxtServerNameTip()
        parser.AddParsedSubObject(serverNameTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim serverNameValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(serverNameValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" &
            vbCrLf & "            </tr>" &
            vbCrLf & "            <tr>" &
            vbCrLf & "                <td style=""width: 100px;"" class=""textright"">" &
            vbCrLf & "                    虚拟路径：" &
            vbCrLf & "                </td>" &
            vbCrLf & "                <td>" &
            vbCrLf & "                    "))
        Dim serverUrl As Tordevik.Control.TextBox = __BuildControltxtServerUrl()
        parser.AddParsedSubObject(serverUrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim serverUrlTip As HtmlGenericControl = __BuildControltxtServerUrlTip()
        parser.AddParsedSubObject(serverUrlTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim serverUrlValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer3()
        parser.AddParsedSubObject(serverUrlValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" &
            vbCrLf & "            </tr>" &
            vbCrLf & "            "))
        Dim physicalPathRow As HtmlTableRow = __BuildControltrphysicalPath()
        parser.AddParsedSubObject(physicalPathRow)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <tr>" &
            vbCrLf & "                <td style=""width: 100px;"" class=""textright"">" &
            vbCrLf & "                    设为默认：" &
            vbCrLf & "                </td>" &
            vbCrLf & "                <td>" &
            vbCrLf & "                    "))
        Dim isDefaultList As DropDownList = __BuildControlDropDownListIsDefault()
        parser.AddParsedSubObject(isDefaultList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" &
            vbCrLf & "            </tr>" &
            vbCrLf & "        </table>" &
            vbCrLf & "        <div class=""submitWrap"">" &
            vbCrLf & "            "))
        Dim saveButton As Tordevik.Control.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" &
            vbCrLf & "    </div>" &
            vbCrLf & "    "))
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumServerSetting()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_accessorieserver_updateaccessorieserver_aspx)
        __ctrl.MasterPageFile = "../form.master"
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
        Return -1826773204
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
