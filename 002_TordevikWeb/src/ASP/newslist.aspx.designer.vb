Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Public Class admin_news_newslist_aspx
    Inherits Global.Tordevik.Web.Manage.News.newslist
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/News/newslist.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/News/newslist.aspx"
            dependencies(1) = "~/admin/list.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected Shadows ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControlliteralColumn() As Literal
        Dim literal As New Literal()
        literalColumn = literal
        literal.TemplateControl = Me
        literal.ID = "literalColumn"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim literal As Literal = __BuildControlliteralColumn()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent1))
    End Sub

    Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        __w.Write(vbCrLf & vbCrLf & "    <script type=""text/javascript"" language=""javascript"">" & vbCrLf & "        function changeColumn() {" & vbCrLf & "            var table = $get(""")
        __w.Write(grdNews.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 94613, 485, False)
        __w.Write(hidColumnID.ClientID)
        __w.Write(""").value);" & vbCrLf & "            }" & vbCrLf & "            else {" & vbCrLf & "                alert(""您还没有选择需要转移的文章。"");" & vbCrLf & "            }" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function okChangeColumn(values) {" & vbCrLf & "            $get(""hidNewColumnID"").value = values;" & vbCrLf & "            //return;" & vbCrLf & "            //$get(""")
        __w.Write(LinkButtonChangeColumn.ClientID)
        __w.Write(""").click();" & vbCrLf & "            __doPostBack('")
        __w.Write(LinkButtonChangeColumn.ClientID.Replace("_", "$"))
        __w.Write("', '');" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf & "    首页 &gt;")
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write("&gt;文章管理" & vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "标题"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "内容"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As ListItem
        Dim item As New ListItem()
        item.Value = "2"
        item.Text = "创建者"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As ListItem
        Dim item As New ListItem()
        item.Value = "3"
        item.Text = "最后编辑者"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
        Dim titleItem As ListItem = __BuildControl__control3()
        __ctrl.Add(titleItem)
        Dim contentItem As ListItem = __BuildControl__control4()
        __ctrl.Add(contentItem)
        Dim creatorItem As ListItem = __BuildControl__control5()
        __ctrl.Add(creatorItem)
        Dim editorItem As ListItem = __BuildControl__control6()
        __ctrl.Add(editorItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldrpSearchType() As DropDownList
        Dim dropDown As New DropDownList()
        drpSearchType = dropDown
        dropDown.TemplateControl = Me
        dropDown.ApplyStyleSheetSkin(Me)
        dropDown.ID = "drpSearchType"
        __BuildControl__control2(dropDown.Items)
        Return dropDown
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtKey() As TextBox
        Dim textBox As New TextBox()
        txtKey = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtKey"
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSearch() As Button
        Dim button As New Button()
        btnSearch = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnSearch"
        button.Text = "查询"
        button.CssClass = "submit"
        RemoveHandler button.Click, AddressOf btnSearch_Click
        AddHandler button.Click, AddressOf btnSearch_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidColumnID() As HiddenField
        Dim hidden As New HiddenField()
        hidColumnID = hidden
        hidden.TemplateControl = Me
        hidden.ID = "hidColumnID"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""m_contentSearch"">" & vbCrLf & "        <div class=""subject"">" & vbCrLf & "            <a href=""#"" class=""searchBtnFoldUp""></a>" & vbCrLf & "        </div>" & vbCrLf & "        <div class=""content"">" & vbCrLf & "            "))
        Dim searchType As DropDownList = __BuildControldrpSearchType()
        parser.AddParsedSubObject(searchType)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            &nbsp;" & vbCrLf & "            "))
        Dim keyBox As TextBox = __BuildControltxtKey()
        parser.AddParsedSubObject(keyBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim searchButton As Button = __BuildControlbtnSearch()
        parser.AddParsedSubObject(searchButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim columnField As HiddenField = __BuildControlhidColumnID()
        parser.AddParsedSubObject(columnField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <input id=""hidNewColumnID"" name=""hidNewColumnID"" type=""hidden"" />" & vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlhyperLinkAdd() As HyperLink
        Dim link As New HyperLink()
        hyperLinkAdd = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "hyperLinkAdd"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("新增"))
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhyperLinkAddTitle() As HyperLink
        Dim link As New HyperLink()
        hyperLinkAddTitle = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "hyperLinkAddTitle"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("新增标题文章"))
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlshiftNews() As HtmlAnchor
        Dim anchor As New HtmlAnchor()
        shiftNews = anchor
        anchor.TemplateControl = Me
        anchor.HRef = "javascript:changeColumn();"
        anchor.ID = "shiftNews"
        Dim parser As IParserAccessor = anchor
        parser.AddParsedSubObject(New LiteralControl("转移"))
        Return anchor
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnDeleteDown() As LinkButton
        Dim button As New LinkButton()
        btnDeleteDown = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnDeleteDown"
        button.OnClientClick = "javascript:return confirm('确定要删除吗？');"
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(New LiteralControl("删除"))
        RemoveHandler button.Click, AddressOf btnDeleteDown_Click
        AddHandler button.Click, AddressOf btnDeleteDown_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent3(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <input type=""checkbox"" id=""checkAll"" onclick=""checkFan(this);"" /><label for=""checkAll"">全选</label>" & vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim addLink As HyperLink = __BuildControlhyperLinkAdd()
        parser.AddParsedSubObject(addLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim addTitleLink As HyperLink = __BuildControlhyperLinkAddTitle()
        parser.AddParsedSubObject(addTitleLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    ┊ "))
        Dim shiftAnchor As HtmlAnchor = __BuildControlshiftNews()
        parser.AddParsedSubObject(shiftAnchor)
        parser.AddParsedSubObject(New LiteralControl(" ┊"))
        Dim deleteButton As LinkButton = __BuildControlbtnDeleteDown()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As CheckBox
        Dim checkBox As New CheckBox()
        checkBox.TemplateControl = Me
        checkBox.ApplyStyleSheetSkin(Me)
        checkBox.ID = "CheckBox1"
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim checkBox As CheckBox = __BuildControl__control10()
        parser.AddParsedSubObject(checkBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.Width = New Unit(30.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9), Nothing)
        field.HeaderText = "选择"
        __BuildControl__control11(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As Label
        Dim label As New Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "LabTitle"
        label.CssClass = "ContextMenuLabel"
        AddHandler label.DataBinding, AddressOf __DataBinding__control14
        Return label
    End Function

    Public Sub __DataBinding__control14(ByVal sender As Object, ByVal e As EventArgs)
        Dim label As Label = CType(sender, Label)
        Dim container As IDataItemContainer = CType(label.BindingContainer, IDataItemContainer)
        label.Text = Convert.ToString(MyBase.Eval("Title"), Global.System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As Global.AjaxControlToolkit.DropDownExtender
        Dim extender As New Global.AjaxControlToolkit.DropDownExtender()
        extender.TemplateControl = Me
        extender.ApplyStyleSheetSkin(Me)
        extender.ID = "DDE"
        extender.TargetControlID = "LabTitle"
        extender.DropDownControlID = "DropPanel"
        Return extender
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As HyperLink
        Dim link As New HyperLink()
        link.ApplyStyleSheetSkin(Me)
        link.ID = "hyperLinkUpdateNews"
        link.CssClass = "ContextMenuItem"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("修改"))
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As HyperLink
        Dim link As New HyperLink()
        link.ApplyStyleSheetSkin(Me)
        link.ID = "hyperLinkViewNews"
        link.Target = "_blank"
        link.CssClass = "ContextMenuItem"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("浏览"))
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As Panel
        Dim panel As New Panel()
        panel.TemplateControl = Me
        panel.ApplyStyleSheetSkin(Me)
        panel.ID = "DropPanel"
        panel.CssClass = "ContextMenuPanel"
        CType(panel, IAttributeAccessor).SetAttribute("Style", "display: none;" & vbCrLf & "                        text-align: left; visibility: hidden;")
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim updateLink As HyperLink = __BuildControl__control17()
        parser.AddParsedSubObject(updateLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim viewLink As HyperLink = __BuildControl__control18()
        parser.AddParsedSubObject(viewLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim titleLabel As Label = __BuildControl__control14()
        parser.AddParsedSubObject(titleLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim extender As Global.AjaxControlToolkit.DropDownExtender = __BuildControl__control15()
        parser.AddParsedSubObject(extender)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim dropPanel As Panel = __BuildControl__control16()
        parser.AddParsedSubObject(dropPanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control13), Nothing)
        field.HeaderText = "标题"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As BoundField
        Dim field As New BoundField()
        field.DataField = "ShowOrder"
        field.HeaderText = "权重"
        field.SortExpression = "ShowOrder"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As Literal
        Dim literal As New Literal()
        literal.TemplateControl = Me
        literal.ID = "LiteralPro"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control21(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim literal As Literal = __BuildControl__control22()
        parser.AddParsedSubObject(literal)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control23(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control21), Nothing)
        field.HeaderText = "自定义属性"
        __BuildControl__control23(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As BoundField
        Dim field As New BoundField()
        field.DataField = "CreateDate"
        field.HeaderText = "创建日期"
        field.SortExpression = "CreateDate"
        field.DataFormatString = "{0:yyyy-MM-dd}"
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
        field.ItemStyle.Width = New Unit(80.0R, UnitType.Pixel)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As Literal
        Dim literal As New Literal()
        literal.TemplateControl = Me
        literal.ID = "LiteralState"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control26(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim literal As Literal = __BuildControl__control27()
        parser.AddParsedSubObject(literal)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control28(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.Width = New Unit(80.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control26), Nothing)
        field.HeaderText = "审核状态"
        field.ItemStyle.Width = New Unit(80.0R, UnitType.Pixel)
        __BuildControl__control28(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As HyperLink
        Dim link As New HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "hyperLinkUpdate"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("修改"))
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As LinkButton
        Dim button As New LinkButton()
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnDel"
        button.CommandName = "DelItem"
        button.OnClientClick = "javascript:return confirm('确定要删除吗？');"
        button.ToolTip = "删除"
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(New LiteralControl("删除"))
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control30(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim updateLink As HyperLink = __BuildControl__control31()
        parser.AddParsedSubObject(updateLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim deleteButton As LinkButton = __BuildControl__control32()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control33(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.Width = New Unit(80.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control30), Nothing)
        field.HeaderText = "操作"
        field.ItemStyle.Width = New Unit(80.0R, UnitType.Pixel)
        __BuildControl__control33(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As DataControlFieldCollection)
        Dim selectField As TemplateField = __BuildControl__control8()
        __ctrl.Add(selectField)
        Dim titleField As TemplateField = __BuildControl__control12()
        __ctrl.Add(titleField)
        Dim orderField As BoundField = __BuildControl__control19()
        __ctrl.Add(orderField)
        Dim propertyField As TemplateField = __BuildControl__control20()
        __ctrl.Add(propertyField)
        Dim dateField As BoundField = __BuildControl__control24()
        __ctrl.Add(dateField)
        Dim stateField As TemplateField = __BuildControl__control25()
        __ctrl.Add(stateField)
        Dim actionField As TemplateField = __BuildControl__control29()
        __ctrl.Add(actionField)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlgrdNews() As Global.Tordevik.Control.GridView
        Dim grid As New Global.Tordevik.Control.GridView()
        grdNews = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "grdNews"
        grid.AutoGenerateColumns = False
        grid.Width = New Unit(100.0R, UnitType.Percentage)
        grid.CssClass = "tab"
        grid.HeaderStyle.CssClass = "head"
        grid.HeaderStyle.HorizontalAlign = HorizontalAlign.Center
        Dim keyNames(0) As String
        keyNames(0) = "newsId"
        grid.DataKeyNames = keyNames
        __BuildControl__control7(grid.Columns)
        RemoveHandler grid.RowCommand, AddressOf grdNews_RowCommand
        AddHandler grid.RowCommand, AddressOf grdNews_RowCommand
        RemoveHandler grid.RowDataBound, AddressOf grdNews_RowDataBound
        AddHandler grid.RowDataBound, AddressOf grdNews_RowDataBound
        Return grid
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLinkButtonChangeColumn() As LinkButton
        Dim button As New LinkButton()
        LinkButtonChangeColumn = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "LinkButtonChangeColumn"
        CType(button, IAttributeAccessor).SetAttribute("Style", "display: none;")
        RemoveHandler button.Click, AddressOf LinkButtonChangeColumn_Click
        AddHandler button.Click, AddressOf LinkButtonChangeColumn_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent4(ByVal __ctrl As System.Web.UI.Control)
        Dim grid As Global.Tordevik.Control.GridView = __BuildControlgrdNews()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(grid)
        Dim changeButton As LinkButton = __BuildControlLinkButtonChangeColumn()
        parser.AddParsedSubObject(changeButton)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent4))
    End Sub

    Private Sub __RenderContent4(ByVal __w As HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "        function checkFan(obj) {" & vbCrLf & "            var table = $get(""")
        __w.Write(grdNews.ClientID)
        __w.Write(""");" & vbCrLf & "            $(table).find(""input[type='checkbox']"").each(function() {" & vbCrLf & vbCrLf & "                $(this).attr(""checked"", $(obj).attr(""checked""));" & vbCrLf & "            });" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf & "    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlNewPage() As Global.Wuqi.Webdiyer.AspNetPager
        Dim pager As New Global.Wuqi.Webdiyer.AspNetPager()
        NewPage = pager
        pager.TemplateControl = Me
        pager.ApplyStyleSheetSkin(Me)
        pager.ID = "NewPage"
        pager.PageSize = 30
        pager.UrlPaging = True
        Dim parser As IParserAccessor = pager
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        RemoveHandler pager.PageChanging, AddressOf NewPage_PageChanging
        AddHandler pager.PageChanging, AddressOf NewPage_PageChanging
        Return pager
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent5(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim pager As Global.Wuqi.Webdiyer.AspNetPager = __BuildControlNewPage()
        parser.AddParsedSubObject(pager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_news_newslist_aspx)
        __ctrl.MasterPageFile = "../list.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("seahchbox", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        MyBase.AddContentTemplate("menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent3)))
        MyBase.AddContentTemplate("contentlist", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent4)))
        MyBase.AddContentTemplate("pages", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent5)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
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
        Return -1478943626
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
