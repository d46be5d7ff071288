Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Public Class admin_advertisement_adlist_aspx
    Inherits Tordevik.Web.Manage.Advertisement.adlist
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/admin/Advertisement/adlist.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Advertisement/adlist.aspx"
            dependencies(1) = "~/admin/list.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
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

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlContent1(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;广告管理" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlSearchTypeNameItem() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Selected = True
        item.Text = "广告名称"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlSearchTypePositionItem() As ListItem
        Dim item As New ListItem()
        item.Value = "2"
        item.Text = "广告位"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlSearchTypeItems(ByVal items As ListItemCollection)
        Dim nameItem As ListItem = __BuildControlSearchTypeNameItem()
        items.Add(nameItem)
        Dim positionItem As ListItem = __BuildControlSearchTypePositionItem()
        items.Add(positionItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControldrpSerachType() As DropDownList
        Dim dropDown As New DropDownList()
        drpSerachType = dropDown
        dropDown.TemplateControl = Me
        dropDown.ApplyStyleSheetSkin(Me)
        dropDown.ID = "drpSerachType"
        __BuildControlSearchTypeItems(dropDown.Items)
        Return dropDown
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControltxtKey() As TextBox
        Dim textBox As New TextBox()
        txtKey = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtKey"
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlDateAllItem() As ListItem
        Dim item As New ListItem()
        item.Selected = True
        item.Text = "全部"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlDateWeekItem() As ListItem
        Dim item As New ListItem()
        item.Text = "一周内到期"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlDateMonthItem() As ListItem
        Dim item As New ListItem()
        item.Text = "一个月内到期"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlDateExpiredItem() As ListItem
        Dim item As New ListItem()
        item.Text = "已经到期"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlDateItems(ByVal items As ListItemCollection)
        Dim allItem As ListItem = __BuildControlDateAllItem()
        items.Add(allItem)
        Dim weekItem As ListItem = __BuildControlDateWeekItem()
        items.Add(weekItem)
        Dim monthItem As ListItem = __BuildControlDateMonthItem()
        items.Add(monthItem)
        Dim expiredItem As ListItem = __BuildControlDateExpiredItem()
        items.Add(expiredItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControldrpDate() As DropDownList
        Dim dropDown As New DropDownList()
        drpDate = dropDown
        dropDown.TemplateControl = Me
        dropDown.ApplyStyleSheetSkin(Me)
        dropDown.ID = "drpDate"
        __BuildControlDateItems(dropDown.Items)
        Return dropDown
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlbtnSearch() As Button
        Dim button As New Button()
        btnSearch = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnSearch"
        button.Text = "查询"
        button.CssClass = "submit"
        RemoveHandler button.Click, AddressOf MyBase.btnSearch_Click
        AddHandler button.Click, AddressOf MyBase.btnSearch_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlContent2(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""m_contentSearch"">" & vbCrLf & "        <div class=""subject"">" & vbCrLf & "            <a href=""#"" class=""searchBtnFoldUp""></a>" & vbCrLf & "        </div>" & vbCrLf & "        <div class=""content"">" & vbCrLf & "            "))
        Dim searchType As DropDownList = __BuildControldrpSerachType()
        parser.AddParsedSubObject(searchType)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim keyBox As TextBox = __BuildControltxtKey()
        parser.AddParsedSubObject(keyBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim dateList As DropDownList = __BuildControldrpDate()
        parser.AddParsedSubObject(dateList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim searchButton As Button = __BuildControlbtnSearch()
        parser.AddParsedSubObject(searchButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlbtnDelete() As LinkButton
        Dim button As New LinkButton()
        btnDelete = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnDelete"
        button.OnClientClick = "javascript:return confirm('确定要删除吗？');"
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(New LiteralControl("删除"))
        RemoveHandler button.Click, AddressOf MyBase.btnDelete_Click
        AddHandler button.Click, AddressOf MyBase.btnDelete_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlADAdd() As HtmlAnchor
        Dim anchor As New HtmlAnchor()
        ADAdd = anchor
        anchor.TemplateControl = Me
        anchor.ID = "ADAdd"
        anchor.HRef = "addad.aspx"
        Dim parser As IParserAccessor = anchor
        parser.AddParsedSubObject(New LiteralControl("新增"))
        Return anchor
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlContent3(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     <input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""checkAll"">全选</label> ┊" & vbCrLf & "    "))
        Dim deleteButton As LinkButton = __BuildControlbtnDelete()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    ┊ "))
        Dim addAnchor As HtmlAnchor = __BuildControlADAdd()
        parser.AddParsedSubObject(addAnchor)
        parser.AddParsedSubObject(New LiteralControl(" ┊ <a href=""adlist.aspx?isEnable=1"">" & vbCrLf & "        已启用</a> ┊ <a href=""adlist.aspx?isEnable=0"">未启用</a> ┊ <a href=""adlist.aspx"">全部广告</a>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlCheckBox1() As CheckBox
        Dim checkBox As New CheckBox()
        checkBox.TemplateControl = Me
        checkBox.ApplyStyleSheetSkin(Me)
        checkBox.ID = "CheckBox1"
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlSelectTemplate(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim checkBox As CheckBox = __BuildControlCheckBox1()
        parser.AddParsedSubObject(checkBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlSelectItemStyle(ByVal style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Center
        style.Width = New Unit(30.0R, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlSelectField() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlSelectTemplate), Nothing)
        field.HeaderText = "选择"
        __BuildControlSelectItemStyle(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlIdField() As BoundField
        Dim field As New BoundField()
        field.DataField = "AdsId"
        field.HeaderText = "编号"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Center
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
        field.ItemStyle.Width = New Unit(30.0R, UnitType.Pixel)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlNameField() As BoundField
        Dim field As New BoundField()
        field.DataField = "AdsName"
        field.HeaderText = "广告名称"
        field.SortExpression = "AdsName"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlliteralPostion() As Label
        Dim label As New Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "literalPostion"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlPositionTemplate(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim positionLabel As Label = __BuildControlliteralPostion()
        parser.AddParsedSubObject(positionLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlPositionField() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlPositionTemplate), Nothing)
        field.HeaderText = "广告位"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlhyperLinkCount() As HyperLink
        Dim link As New HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ToolTip = "查看统计详情"
        link.ID = "hyperLinkCount"
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlCountTemplate(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim countLink As HyperLink = __BuildControlhyperLinkCount()
        parser.AddParsedSubObject(countLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlCountItemStyle(ByVal style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlCountField() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlCountTemplate), Nothing)
        field.HeaderText = "点击/显示"
        field.ItemStyle.Width = New Unit(100.0R, UnitType.Pixel)
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
        __BuildControlCountItemStyle(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlliteralIsEnable() As Literal
        Dim literal As New Literal()
        literal.TemplateControl = Me
        literal.ID = "literalIsEnable"
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlliteralInDate() As Literal
        Dim literal As New Literal()
        literal.TemplateControl = Me
        literal.ID = "literalInDate"
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlStatusTemplate(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim enableLiteral As Literal = __BuildControlliteralIsEnable()
        parser.AddParsedSubObject(enableLiteral)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim dateLiteral As Literal = __BuildControlliteralInDate()
        parser.AddParsedSubObject(dateLiteral)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlStatusItemStyle(ByVal style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Center
        style.Width = New Unit(120.0R, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlStatusField() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlStatusTemplate), Nothing)
        field.HeaderText = "状态"
        __BuildControlStatusItemStyle(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlbtnEnable() As LinkButton
        Dim button As New LinkButton()
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnEnable"
        button.CommandName = "ChangeEnable"
        button.Text = "启用"
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlbtnNotEnable() As LinkButton
        Dim button As New LinkButton()
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnNotEnable"
        button.CommandName = "ChangeNotEnable"
        button.Text = "禁用"
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlhyperLinkUpdateAD() As HyperLink
        Dim link As New HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "hyperLinkUpdateAD"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("修改"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlhyperLinkPreview() As HyperLink
        Dim link As New HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "hyperLinkPreview"
        link.Target = "_blank"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("预览"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlbtnDel() As LinkButton
        Dim button As New LinkButton()
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnDel"
        button.CommandName = "DelItem"
        button.OnClientClick = "javascript:return confirm('确定要删除吗？');"
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(New LiteralControl("删除"))
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlActionTemplate(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim enableButton As LinkButton = __BuildControlbtnEnable()
        parser.AddParsedSubObject(enableButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim disableButton As LinkButton = __BuildControlbtnNotEnable()
        parser.AddParsedSubObject(disableButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim updateLink As HyperLink = __BuildControlhyperLinkUpdateAD()
        parser.AddParsedSubObject(updateLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     "))
        Dim previewLink As HyperLink = __BuildControlhyperLinkPreview()
        parser.AddParsedSubObject(previewLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim deleteButton As LinkButton = __BuildControlbtnDel()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlActionItemStyle(ByVal style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Center
        style.Width = New Unit(150.0R, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlActionField() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlActionTemplate), Nothing)
        field.HeaderText = "操作"
        __BuildControlActionItemStyle(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlGridColumns(ByVal columns As DataControlFieldCollection)
        Dim selectField As TemplateField = __BuildControlSelectField()
        columns.Add(selectField)
        Dim idField As BoundField = __BuildControlIdField()
        columns.Add(idField)
        Dim nameField As BoundField = __BuildControlNameField()
        columns.Add(nameField)
        Dim positionField As TemplateField = __BuildControlPositionField()
        columns.Add(positionField)
        Dim countField As TemplateField = __BuildControlCountField()
        columns.Add(countField)
        Dim statusField As TemplateField = __BuildControlStatusField()
        columns.Add(statusField)
        Dim actionField As TemplateField = __BuildControlActionField()
        columns.Add(actionField)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlgrdAD() As Tordevik.Control.GridView
        Dim grid As New Tordevik.Control.GridView()
        grdAD = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "grdAD"
        grid.AutoGenerateColumns = False
        Dim keyNames(0) As String
        keyNames(0) = "AdsId"
        grid.DataKeyNames = keyNames
        grid.CssClass = "tab"
        grid.HeaderStyle.CssClass = "head"
        grid.Width = New Unit(100.0R, UnitType.Percentage)
        __BuildControlGridColumns(grid.Columns)
        RemoveHandler grid.RowCommand, AddressOf MyBase.grdAD_RowCommand
        AddHandler grid.RowCommand, AddressOf MyBase.grdAD_RowCommand
        RemoveHandler grid.RowDataBound, AddressOf MyBase.grdAD_RowDataBound
        AddHandler grid.RowDataBound, AddressOf MyBase.grdAD_RowDataBound
        Return grid
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlContent4(ByVal container As Control)
        Dim grid As Tordevik.Control.GridView = __BuildControlgrdAD()
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(grid)
        container.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent4))
    End Sub

    Private Sub __RenderContent4(ByVal writer As HtmlTextWriter, ByVal parameterContainer As Control)
        writer.Write(vbCrLf & "    ")
        parameterContainer.Controls(0).RenderControl(writer)
        writer.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & vbCrLf & "        function checkFan(obj) {" & vbCrLf & "            " & vbCrLf & "            var table = $get(""")
        writer.Write(grdAD.ClientID)
        writer.Write(""");" & vbCrLf & "            $(table).find(""input[type='checkbox']"").each(function() {" & vbCrLf & vbCrLf & "                $(this).attr(""checked"", $(obj).attr(""checked""));" & vbCrLf & "            });" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControladPage() As Wuqi.Webdiyer.AspNetPager
        Dim pager As New Wuqi.Webdiyer.AspNetPager()
        adPage = pager
        pager.TemplateControl = Me
        pager.ApplyStyleSheetSkin(Me)
        pager.ID = "adPage"
        pager.UrlPaging = True
        pager.PageSize = 30
        Dim parser As IParserAccessor = pager
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        RemoveHandler pager.PageChanging, AddressOf MyBase.adPage_PageChanging
        AddHandler pager.PageChanging, AddressOf MyBase.adPage_PageChanging
        Return pager
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlContent5(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim pager As Wuqi.Webdiyer.AspNetPager = __BuildControladPage()
        parser.AddParsedSubObject(pager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlTree(ByVal page As admin_advertisement_adlist_aspx)
        page.MasterPageFile = "../list.master"
        page.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("seahchbox", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        MyBase.AddContentTemplate("menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent3)))
        MyBase.AddContentTemplate("contentlist", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent4)))
        MyBase.AddContentTemplate("pages", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent5)))
        Dim parser As IParserAccessor = page
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 682360892
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
