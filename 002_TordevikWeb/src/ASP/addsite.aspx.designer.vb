Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Public Class admin_site_addsite_aspx
    Inherits Tordevik.Web.Manage.Site.addsite
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Site/addsite.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/Site/addsite.aspx"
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
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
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

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;<a href=""sitelist.aspx"">站点管理</a> &gt; 新增站点" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ServiceReference
        Dim reference As New ServiceReference()
        reference.Path = "../service/physicalPath.asmx"
        Return reference
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ServiceReferenceCollection)
        Dim reference As ServiceReference = __BuildControl__control3()
        __ctrl.Add(reference)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlScriptManagerProxy1() As ScriptManagerProxy
        Dim proxy As New ScriptManagerProxy()
        ScriptManagerProxy1 = proxy
        proxy.TemplateControl = Me
        proxy.ID = "ScriptManagerProxy1"
        __BuildControl__control2(proxy.Services)
        Return proxy
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSiteName() As Tordevik.Control.TextBox
        Dim textBox As New Tordevik.Control.TextBox()
        txtSiteName = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtSiteName"
        textBox.MaxLength = 50
        textBox.Width = New Unit(300.0, UnitType.Pixel)
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSiteNameTip() As HtmlGenericControl
        Dim tip As New HtmlGenericControl("span")
        txtSiteNameTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtSiteNameTip"
        Return tip
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "站点名称不能为空，长度在1-50个字符，中英文字符均可。"
        validator.LowerBound = 1
        validator.UpperBound = 50
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control5()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer1 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer1"
        container.Description = "请填写您的站点名称。"
        container.ControlToValidate = "txtSiteName"
        container.ContainerId = "sumSiteSetting"
        __BuildControl__control4(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSiteDomain() As Tordevik.Control.TextBox
        Dim textBox As New Tordevik.Control.TextBox()
        txtSiteDomain = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtSiteDomain"
        textBox.MaxLength = 100
        textBox.Width = New Unit(300.0, UnitType.Pixel)
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSiteDomainTip() As HtmlGenericControl
        Dim tip As New HtmlGenericControl("span")
        txtSiteDomainTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtSiteDomainTip"
        Return tip
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "站点域名不能为空，长度在4-100字符。"
        validator.LowerBound = 4
        validator.UpperBound = 100
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control7()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer2() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer2 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer2"
        container.Description = "站点的完整路径，例如：""http://www.yoursite.example""。"
        container.ControlToValidate = "txtSiteDomain"
        container.ContainerId = "sumSiteSetting"
        __BuildControl__control6(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtVirtualPath() As Tordevik.Control.TextBox
        Dim textBox As New Tordevik.Control.TextBox()
        txtVirtualPath = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtVirtualPath"
        textBox.MaxLength = 500
        textBox.Text = "/"
        textBox.Width = New Unit(300.0, UnitType.Pixel)
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtVirtualPathTip() As HtmlGenericControl
        Dim tip As New HtmlGenericControl("span")
        txtVirtualPathTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtVirtualPathTip"
        DirectCast(tip, IAttributeAccessor).SetAttribute("class", "msgNone")
        Dim parser As IParserAccessor = tip
        parser.AddParsedSubObject(New LiteralControl("站点相对路径，默认为""/""。 "))
        Return tip
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Selected = True
        item.Text = "使用相对路径"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Selected = False
        item.Text = "使用绝对路径"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control9()
        __ctrl.Add(firstItem)
        Dim secondItem As ListItem = __BuildControl__control10()
        __ctrl.Add(secondItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonListAbsoluteUrl() As RadioButtonList
        Dim list As New RadioButtonList()
        RadioButtonListAbsoluteUrl = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "RadioButtonListAbsoluteUrl"
        list.RepeatDirection = RepeatDirection.Horizontal
        list.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control8(list.Items)
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        DirectCast(cell, IAttributeAccessor).SetAttribute("class", "textright")
        DirectCast(cell, IAttributeAccessor).SetAttribute("style", "width: 100px")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    站点物理路径：" & vbCrLf & "                "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPhysicalPath() As Tordevik.Control.TextBox
        Dim textBox As New Tordevik.Control.TextBox()
        txtPhysicalPath = textBox
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtPhysicalPath"
        textBox.Width = New Unit(300.0, UnitType.Pixel)
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPhysicalPathTip() As HtmlGenericControl
        Dim tip As New HtmlGenericControl("span")
        txtPhysicalPathTip = tip
        tip.ID = "txtPhysicalPathTip"
        Return tip
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "站点物理路径必须填写。"
        validator.LowerBound = 3
        validator.UpperBound = 1000
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control15()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer4() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer4 = container
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer4"
        container.Description = "请填写站点物理路径。"
        container.ControlToValidate = "txtPhysicalPath"
        container.ContainerId = "sumSiteSetting"
        __BuildControl__control14(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As HtmlTableCell
        Dim cell As New HtmlTableCell("td")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim physicalPath As Tordevik.Control.TextBox = __BuildControltxtPhysicalPath()
        parser.AddParsedSubObject(physicalPath)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim physicalPathTip As HtmlGenericControl = __BuildControltxtPhysicalPathTip()
        parser.AddParsedSubObject(physicalPathTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim physicalPathValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer4()
        parser.AddParsedSubObject(physicalPathValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As HtmlTableCellCollection)
        Dim labelCell As HtmlTableCell = __BuildControl__control12()
        __ctrl.Add(labelCell)
        Dim inputCell As HtmlTableCell = __BuildControl__control13()
        __ctrl.Add(inputCell)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltrPhysicalPath() As HtmlTableRow
        Dim row As New HtmlTableRow()
        trPhysicalPath = row
        row.TemplateControl = Me
        row.ID = "trPhysicalPath"
        __BuildControl__control11(row.Cells)
        Return row
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtIndexFileName() As Tordevik.Control.TextBox
        Dim textBox As New Tordevik.Control.TextBox()
        txtIndexFileName = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtIndexFileName"
        textBox.Text = "default.html"
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtIndexFileNameTip() As HtmlGenericControl
        Dim tip As New HtmlGenericControl("span")
        txtIndexFileNameTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtIndexFileNameTip"
        Return tip
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "首页文件名长度在1-20个字符。"
        validator.LowerBound = 1
        validator.UpperBound = 20
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control17()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer5() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer5 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer5"
        container.Description = "请填写您希望生成的首页文件名,如：default.html。"
        container.ControlToValidate = "txtIndexFileName"
        container.ContainerId = "sumSiteSetting"
        __BuildControl__control16(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As ListItem
        Dim item As New ListItem()
        item.Text = "动态"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As ListItem
        Dim item As New ListItem()
        item.Selected = True
        item.Text = "静态"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control18(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control19()
        __ctrl.Add(firstItem)
        Dim secondItem As ListItem = __BuildControl__control20()
        __ctrl.Add(secondItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlradLstViewState() As RadioButtonList
        Dim list As New RadioButtonList()
        radLstViewState = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "radLstViewState"
        list.RepeatColumns = 2
        list.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control18(list.Items)
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtTemplatePath() As Tordevik.Control.TextBox
        Dim textBox As New Tordevik.Control.TextBox()
        txtTemplatePath = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtTemplatePath"
        textBox.Width = New Unit(250.0, UnitType.Pixel)
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlSpan2() As HtmlGenericControl
        Dim tip As New HtmlGenericControl("span")
        Span2 = tip
        tip.TemplateControl = Me
        tip.ID = "Span2"
        DirectCast(tip, IAttributeAccessor).SetAttribute("class", "msgNone")
        Dim parser As IParserAccessor = tip
        parser.AddParsedSubObject(New LiteralControl("请填写模板存放基础路径，所有的模板页路径都基于此路径。"))
        Return tip
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtIndexTempatePage() As Tordevik.Control.TextBox
        Dim textBox As New Tordevik.Control.TextBox()
        txtIndexTempatePage = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtIndexTempatePage"
        textBox.Width = New Unit(250.0, UnitType.Pixel)
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As ListItem
        Dim item As New ListItem()
        item.Text = "站点根目录"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As ListItem
        Dim item As New ListItem()
        item.Selected = True
        item.Text = "上级栏目目录(根栏目默认值站点根目录)"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control21(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control22()
        __ctrl.Add(firstItem)
        Dim secondItem As ListItem = __BuildControl__control23()
        __ctrl.Add(secondItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlradlstColumnPathType() As RadioButtonList
        Dim list As New RadioButtonList()
        radlstColumnPathType = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "radlstColumnPathType"
        list.RepeatColumns = 2
        list.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control21(list.Items)
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtColumnDefaultName() As Tordevik.Control.TextBox
        Dim textBox As New Tordevik.Control.TextBox()
        txtColumnDefaultName = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtColumnDefaultName"
        textBox.Text = "default.html"
        textBox.MaxLength = 20
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtColumnDefaultNameTip() As HtmlGenericControl
        Dim tip As New HtmlGenericControl("span")
        txtColumnDefaultNameTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtColumnDefaultNameTip"
        Return tip
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "文件名不能为空。"
        validator.LowerBound = 1
        validator.UpperBound = 256
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control24(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control25()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer23() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer23 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer23"
        container.Description = "设置默认的栏目静态页文件名,如：default.html"
        container.ControlToValidate = "txtColumnDefaultName"
        container.ContainerId = "sumSiteSetting"
        __BuildControl__control24(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As ListItem
        Dim item As New ListItem()
        item.Text = "站点根目录"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As ListItem
        Dim item As New ListItem()
        item.Selected = True
        item.Text = "上级专题目录(根栏目默认值站点根目录)"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control26(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control27()
        __ctrl.Add(firstItem)
        Dim secondItem As ListItem = __BuildControl__control28()
        __ctrl.Add(secondItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlradlstSpecialPathType() As RadioButtonList
        Dim list As New RadioButtonList()
        radlstSpecialPathType = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "radlstSpecialPathType"
        list.RepeatColumns = 2
        list.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control26(list.Items)
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSpecialDefaultName() As Tordevik.Control.TextBox
        Dim textBox As New Tordevik.Control.TextBox()
        txtSpecialDefaultName = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtSpecialDefaultName"
        textBox.Text = "default.html"
        textBox.MaxLength = 20
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSpecialDefaultNameTip() As HtmlGenericControl
        Dim tip As New HtmlGenericControl("span")
        txtSpecialDefaultNameTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtSpecialDefaultNameTip"
        Return tip
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "文件名不能为空。"
        validator.LowerBound = 1
        validator.UpperBound = 256
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control29(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control30()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer7() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer7 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer7"
        container.Description = "填写您希望生成的专题页文件名,如：default.html"
        container.ControlToValidate = "txtSpecialDefaultName"
        container.ContainerId = "sumSiteSetting"
        __BuildControl__control29(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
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

    <System.Diagnostics.DebuggerNonUserCode()>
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

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsumSiteSetting() As Tordevik.Control.Validator.ValidatorSummary
        Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
        sumSiteSetting = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "sumSiteSetting"
        Return summary
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim proxy As ScriptManagerProxy = __BuildControlScriptManagerProxy1()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(proxy)
        Dim siteName As Tordevik.Control.TextBox = __BuildControltxtSiteName()
        parser.AddParsedSubObject(siteName)
        Dim siteNameTip As HtmlGenericControl = __BuildControltxtSiteNameTip()
        parser.AddParsedSubObject(siteNameTip)
        Dim siteNameValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(siteNameValidator)
        Dim siteDomain As Tordevik.Control.TextBox = __BuildControltxtSiteDomain()
        parser.AddParsedSubObject(siteDomain)
        Dim siteDomainTip As HtmlGenericControl = __BuildControltxtSiteDomainTip()
        parser.AddParsedSubObject(siteDomainTip)
        Dim siteDomainValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer2()
        parser.AddParsedSubObject(siteDomainValidator)
        Dim virtualPathBox As Tordevik.Control.TextBox = __BuildControltxtVirtualPath()
        parser.AddParsedSubObject(virtualPathBox)
        Dim virtualPathTip As HtmlGenericControl = __BuildControltxtVirtualPathTip()
        parser.AddParsedSubObject(virtualPathTip)
        Dim absoluteUrlList As RadioButtonList = __BuildControlRadioButtonListAbsoluteUrl()
        parser.AddParsedSubObject(absoluteUrlList)
        Dim physicalPathRow As HtmlTableRow = __BuildControltrPhysicalPath()
        parser.AddParsedSubObject(physicalPathRow)
        Dim indexFileName As Tordevik.Control.TextBox = __BuildControltxtIndexFileName()
        parser.AddParsedSubObject(indexFileName)
        Dim indexFileNameTip As HtmlGenericControl = __BuildControltxtIndexFileNameTip()
        parser.AddParsedSubObject(indexFileNameTip)
        Dim indexFileNameValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer5()
        parser.AddParsedSubObject(indexFileNameValidator)
        Dim viewStateList As RadioButtonList = __BuildControlradLstViewState()
        parser.AddParsedSubObject(viewStateList)
        Dim templatePath As Tordevik.Control.TextBox = __BuildControltxtTemplatePath()
        parser.AddParsedSubObject(templatePath)
        Dim templatePathTip As HtmlGenericControl = __BuildControlSpan2()
        parser.AddParsedSubObject(templatePathTip)
        Dim indexTemplatePage As Tordevik.Control.TextBox = __BuildControltxtIndexTempatePage()
        parser.AddParsedSubObject(indexTemplatePage)
        Dim columnPathTypeList As RadioButtonList = __BuildControlradlstColumnPathType()
        parser.AddParsedSubObject(columnPathTypeList)
        Dim columnDefaultName As Tordevik.Control.TextBox = __BuildControltxtColumnDefaultName()
        parser.AddParsedSubObject(columnDefaultName)
        Dim columnDefaultNameTip As HtmlGenericControl = __BuildControltxtColumnDefaultNameTip()
        parser.AddParsedSubObject(columnDefaultNameTip)
        Dim columnDefaultNameValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer23()
        parser.AddParsedSubObject(columnDefaultNameValidator)
        Dim specialPathTypeList As RadioButtonList = __BuildControlradlstSpecialPathType()
        parser.AddParsedSubObject(specialPathTypeList)
        Dim specialDefaultName As Tordevik.Control.TextBox = __BuildControltxtSpecialDefaultName()
        parser.AddParsedSubObject(specialDefaultName)
        Dim specialDefaultNameTip As HtmlGenericControl = __BuildControltxtSpecialDefaultNameTip()
        parser.AddParsedSubObject(specialDefaultNameTip)
        Dim specialDefaultNameValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer7()
        parser.AddParsedSubObject(specialDefaultNameValidator)
        Dim saveButton As Tordevik.Control.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        Dim settingSummary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumSiteSetting()
        parser.AddParsedSubObject(settingSummary)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent2))
    End Sub

    Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & vbCrLf & "    <script type=""text/javascript"">" & vbCrLf &
                  "        function getPhtysicalPath() {" & vbCrLf &
                  "            Tordevik.Web.Manage.service.physicalPath.GetPhysicalPath($get(""")
        __w.Write(txtVirtualPath.ClientID)
        __w.Write(""").value, complate, error);" & vbCrLf &
                  "        }" & vbCrLf &
                  "        function complate(result) {" & vbCrLf &
                  "            $get(""")
        __w.Write(txtPhysicalPath.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 30819, 805, True)
        __w.Write(txtPhysicalPath.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 31624, 505, False)
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf &
                  "            </tr>" & vbCrLf &
                  "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    站点绝对路径：" & vbCrLf &
                  "                </td>" & vbCrLf &
                  "                <td>" & vbCrLf &
                  "                    ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf &
                  "            </tr>" & vbCrLf &
                  "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    站点相对路径：" & vbCrLf &
                  "                </td>" & vbCrLf &
                  "                <td>" & vbCrLf &
                  "                    ")
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(8).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf &
                  "            </tr>" & vbCrLf &
                  "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    是否使用绝对路径：" & vbCrLf &
                  "                </td>" & vbCrLf &
                  "                <td>" & vbCrLf &
                  "                    ")
        parameterContainer.Controls(9).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf &
                  "            </tr>" & vbCrLf &
                  "            ")
        parameterContainer.Controls(10).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 32129, 337, False)
        parameterContainer.Controls(11).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(12).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(13).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf &
                  "            </tr>" & vbCrLf &
                  "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    首页浏览方式：" & vbCrLf &
                  "                </td>" & vbCrLf &
                  "                <td>" & vbCrLf &
                  "                    ")
        parameterContainer.Controls(14).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf &
                  "            </tr>" & vbCrLf &
                  "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    模板存放基础路径：" & vbCrLf &
                  "                </td>" & vbCrLf &
                  "                <td>" & vbCrLf &
                  "                    ")
        parameterContainer.Controls(15).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(16).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf &
                  "            </tr>" & vbCrLf &
                  "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    首页模板：" & vbCrLf &
                  "                </td>" & vbCrLf &
                  "                <td>" & vbCrLf &
                  "                    ")
        parameterContainer.Controls(17).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf &
                  "            </tr>" & vbCrLf &
                  "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    栏目页保存目录：" & vbCrLf &
                  "                </td>" & vbCrLf &
                  "                <td>" & vbCrLf &
                  "                    ")
        parameterContainer.Controls(18).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf &
                  "            </tr>" & vbCrLf &
                  "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    栏目页文件名：" & vbCrLf &
                  "                </td>" & vbCrLf &
                  "                <td>" & vbCrLf &
                  "                    ")
        parameterContainer.Controls(19).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(20).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(21).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf &
                  "            </tr>" & vbCrLf &
                  "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    专题页保存目录：" & vbCrLf &
                  "                </td>" & vbCrLf &
                  "                <td>" & vbCrLf &
                  "                    ")
        parameterContainer.Controls(22).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf &
                  "            </tr>" & vbCrLf &
                  "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                  "                    专题页文件名：" & vbCrLf &
                  "                </td>" & vbCrLf &
                  "                <td>" & vbCrLf &
                  "                    ")
        parameterContainer.Controls(23).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(24).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(25).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf &
                  "            </tr>" & vbCrLf &
                  "        </table>" & vbCrLf &
                  "        <div class=""submitWrap"">" & vbCrLf &
                  "            ")
        parameterContainer.Controls(26).RenderControl(__w)
        __w.Write(vbCrLf & "            ")
        parameterContainer.Controls(27).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf &
                  "    </div>" & vbCrLf &
                  "    ")
        parameterContainer.Controls(28).RenderControl(__w)
        __w.Write(vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_site_addsite_aspx)
        __ctrl.MasterPageFile = "../form.master"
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
        Return -1934437272
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
