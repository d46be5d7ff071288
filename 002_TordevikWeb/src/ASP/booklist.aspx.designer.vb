Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_ebook_booklist_aspx
    Inherits Global.Tordevik.Web.Manage.ebook.booklist
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        MyBase.AppRelativeVirtualPath = "~/admin/ebook/booklist.aspx"
        If Not admin_ebook_booklist_aspx.__initialized Then
            admin_ebook_booklist_aspx.__stringResource = MyBase.ReadStringResource()
            Dim dependencies() As String = New String(3) {}
            dependencies(0) = "~/admin/ebook/booklist.aspx"
            dependencies(1) = "~/admin/list.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            admin_ebook_booklist_aspx.__fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            admin_ebook_booklist_aspx.__initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()> Private Sub __BuildControlContent1(ByVal container As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = container
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt;电子书管理" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlTextBoxKey() As System.Web.UI.WebControls.TextBox
        Dim textBox As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        TextBoxKey = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "TextBoxKey"
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlbtnSearch() As System.Web.UI.WebControls.Button
        Dim button As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        btnSearch = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnSearch"
        button.Text = "查 询"
        button.CssClass = "submit"
        RemoveHandler button.Click, AddressOf Me.btnSearch_Click
        AddHandler button.Click, AddressOf Me.btnSearch_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Sub __BuildControlContent2(ByVal container As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = container
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div class=""m_contentSearch"">" & vbCrLf & "        <div class=""subject"">" & vbCrLf & "            <a href=""#"" class=""searchBtnFoldUp""></a>" & vbCrLf & "        </div>" & vbCrLf & "        <div class=""content"">" & vbCrLf & "            "))
        Dim textBox As System.Web.UI.WebControls.TextBox = Me.__BuildControlTextBoxKey()
        parser.AddParsedSubObject(textBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim button As System.Web.UI.WebControls.Button = Me.__BuildControlbtnSearch()
        parser.AddParsedSubObject(button)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlhyperLinkAdd() As System.Web.UI.WebControls.HyperLink
        Dim link As System.Web.UI.WebControls.HyperLink = New System.Web.UI.WebControls.HyperLink()
        hyperLinkAdd = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "hyperLinkAdd"
        Dim parser As System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("新增"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlbtnDelete() As System.Web.UI.WebControls.LinkButton
        Dim button As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
        btnDelete = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnDelete"
        button.OnClientClick = "javascript:return confirm('确定要删除吗？');"
        Dim parser As System.Web.UI.IParserAccessor = button
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("删除"))
        RemoveHandler button.Click, AddressOf Me.btnDeleteDown_Click
        AddHandler button.Click, AddressOf Me.btnDeleteDown_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Sub __BuildControlContent3(ByVal container As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = container
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <input type=""checkbox"" id=""checkAll"" onclick=""checkFan(this);"" /><label for=""checkAll"">全选</label>" & vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim link As System.Web.UI.WebControls.HyperLink = Me.__BuildControlhyperLinkAdd()
        parser.AddParsedSubObject(link)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("&nbsp;"))
        Dim button As System.Web.UI.WebControls.LinkButton = Me.__BuildControlbtnDelete()
        parser.AddParsedSubObject(button)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control5() As System.Web.UI.WebControls.CheckBox
        Dim checkBox As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
        checkBox.TemplateControl = Me
        checkBox.ApplyStyleSheetSkin(Me)
        checkBox.ID = "CheckBox1"
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Sub __BuildControl__control4(ByVal container As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = container
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim checkBox As System.Web.UI.WebControls.CheckBox = Me.__BuildControl__control5()
        parser.AddParsedSubObject(checkBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Private Sub __BuildControl__control6(ByVal style As System.Web.UI.WebControls.TableItemStyle)
        style.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        style.Width = New System.Web.UI.WebControls.Unit(30.0R, System.Web.UI.WebControls.UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control3() As System.Web.UI.WebControls.TemplateField
        Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control4), Nothing)
        field.HeaderText = "选择"
        Me.__BuildControl__control6(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control9() As System.Web.UI.WebControls.Label
        Dim label As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "LabelTitle"
        label.CssClass = "ContextMenuLabel"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control10() As Global.AjaxControlToolkit.DropDownExtender
        Dim extender As Global.AjaxControlToolkit.DropDownExtender = New Global.AjaxControlToolkit.DropDownExtender()
        extender.TemplateControl = Me
        extender.ApplyStyleSheetSkin(Me)
        extender.ID = "DDE"
        extender.TargetControlID = "LabelTitle"
        extender.DropDownControlID = "DropPanel"
        Return extender
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control12() As System.Web.UI.WebControls.HyperLink
        Dim link As System.Web.UI.WebControls.HyperLink = New System.Web.UI.WebControls.HyperLink()
        link.ApplyStyleSheetSkin(Me)
        link.ID = "hyperLinkEdit"
        link.CssClass = "ContextMenuItem"
        Dim parser As System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("修改"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control13() As System.Web.UI.WebControls.HyperLink
        Dim link As System.Web.UI.WebControls.HyperLink = New System.Web.UI.WebControls.HyperLink()
        link.ApplyStyleSheetSkin(Me)
        link.ID = "hyperLinkChapters"
        link.CssClass = "ContextMenuItem"
        Dim parser As System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("管理章节"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control11() As System.Web.UI.WebControls.Panel
        Dim panel As System.Web.UI.WebControls.Panel = New System.Web.UI.WebControls.Panel()
        panel.TemplateControl = Me
        panel.ApplyStyleSheetSkin(Me)
        panel.ID = "DropPanel"
        panel.CssClass = "ContextMenuPanel"
        CType(panel, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "display: none;" & vbCrLf & "                        text-align: left; visibility: hidden;")
        Dim parser As System.Web.UI.IParserAccessor = panel
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim editLink As System.Web.UI.WebControls.HyperLink = Me.__BuildControl__control12()
        parser.AddParsedSubObject(editLink)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim chaptersLink As System.Web.UI.WebControls.HyperLink = Me.__BuildControl__control13()
        parser.AddParsedSubObject(chaptersLink)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                  " & vbCrLf & "                    "))
        Return panel
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Sub __BuildControl__control8(ByVal container As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = container
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim label As System.Web.UI.WebControls.Label = Me.__BuildControl__control9()
        parser.AddParsedSubObject(label)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim extender As Global.AjaxControlToolkit.DropDownExtender = Me.__BuildControl__control10()
        parser.AddParsedSubObject(extender)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim panel As System.Web.UI.WebControls.Panel = Me.__BuildControl__control11()
        parser.AddParsedSubObject(panel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control7() As System.Web.UI.WebControls.TemplateField
        Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control8), Nothing)
        field.HeaderText = "书名"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control14() As System.Web.UI.WebControls.BoundField
        Dim field As System.Web.UI.WebControls.BoundField = New System.Web.UI.WebControls.BoundField()
        field.DataField = "CreateDate"
        field.HeaderText = "创建日期"
        field.SortExpression = "CreateDate"
        field.DataFormatString = "{0:yyyy-MM-dd}"
        field.ItemStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        field.ItemStyle.Width = New System.Web.UI.WebControls.Unit(80.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control17() As System.Web.UI.WebControls.Literal
        Dim literal As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        literal.TemplateControl = Me
        literal.ID = "LiteralState"
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Sub __BuildControl__control16(ByVal container As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = container
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim literal As System.Web.UI.WebControls.Literal = Me.__BuildControl__control17()
        parser.AddParsedSubObject(literal)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Private Sub __BuildControl__control18(ByVal style As System.Web.UI.WebControls.TableItemStyle)
        style.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        style.Width = New System.Web.UI.WebControls.Unit(80.0R, System.Web.UI.WebControls.UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control15() As System.Web.UI.WebControls.TemplateField
        Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control16), Nothing)
        field.HeaderText = "审核状态"
        field.ItemStyle.Width = New System.Web.UI.WebControls.Unit(80.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Me.__BuildControl__control18(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control21() As System.Web.UI.WebControls.HyperLink
        Dim link As System.Web.UI.WebControls.HyperLink = New System.Web.UI.WebControls.HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "hyperLinkUpdate"
        Dim parser As System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("修改"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control22() As System.Web.UI.WebControls.LinkButton
        Dim button As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnDel"
        button.CommandName = "Delete"
        button.OnClientClick = "javascript:return confirm('确定要删除吗？');"
        button.ToolTip = "删除"
        Dim parser As System.Web.UI.IParserAccessor = button
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("删除"))
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Sub __BuildControl__control20(ByVal container As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = container
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim link As System.Web.UI.WebControls.HyperLink = Me.__BuildControl__control21()
        parser.AddParsedSubObject(link)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim button As System.Web.UI.WebControls.LinkButton = Me.__BuildControl__control22()
        parser.AddParsedSubObject(button)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Private Sub __BuildControl__control23(ByVal style As System.Web.UI.WebControls.TableItemStyle)
        style.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        style.Width = New System.Web.UI.WebControls.Unit(80.0R, System.Web.UI.WebControls.UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControl__control19() As System.Web.UI.WebControls.TemplateField
        Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control20), Nothing)
        field.HeaderText = "操作"
        field.ItemStyle.Width = New System.Web.UI.WebControls.Unit(80.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Me.__BuildControl__control23(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Sub __BuildControl__control2(ByVal columns As System.Web.UI.WebControls.DataControlFieldCollection)
        Dim selectField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control3()
        columns.Add(selectField)
        Dim titleField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control7()
        columns.Add(titleField)
        Dim dateField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control14()
        columns.Add(dateField)
        Dim stateField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control15()
        columns.Add(stateField)
        Dim actionField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control19()
        columns.Add(actionField)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlGridView1() As Global.Tordevik.Control.GridView
        Dim grid As Global.Tordevik.Control.GridView = New Global.Tordevik.Control.GridView()
        GridView1 = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "GridView1"
        grid.AutoGenerateColumns = False
        grid.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Percentage)
        grid.CssClass = "tab"
        grid.HeaderStyle.CssClass = "head"
        grid.HeaderStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        Dim keyNames() As String = New String(0) {}
        keyNames(0) = "BookId"
        grid.DataKeyNames = keyNames
        Me.__BuildControl__control2(grid.Columns)
        RemoveHandler grid.RowCommand, AddressOf Me.GridView1_RowCommand
        AddHandler grid.RowCommand, AddressOf Me.GridView1_RowCommand
        RemoveHandler grid.RowDataBound, AddressOf Me.GridView1_RowDataBound
        AddHandler grid.RowDataBound, AddressOf Me.GridView1_RowDataBound
        Return grid
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Sub __BuildControlContent4(ByVal container As System.Web.UI.Control)
        Dim grid As Global.Tordevik.Control.GridView = Me.__BuildControlGridView1()
        Dim parser As System.Web.UI.IParserAccessor = container
        parser.AddParsedSubObject(grid)
        container.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderContent4))
    End Sub

    Private Sub __RenderContent4(ByVal writer As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        writer.Write(vbCrLf & "    ")
        parameterContainer.Controls(0).RenderControl(writer)
        writer.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "        function checkFan(obj) {" & vbCrLf & "            var table = $get(""")
        writer.Write(GridView1.ClientID)
        writer.Write(""");" & vbCrLf & "            $(table).find(""input[type='checkbox']"").each(function() {" & vbCrLf & vbCrLf & "                $(this).attr(""checked"", $(obj).attr(""checked""));" & vbCrLf & "            });" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Private Function __BuildControlNewPage() As Global.Wuqi.Webdiyer.AspNetPager
        Dim pager As Global.Wuqi.Webdiyer.AspNetPager = New Global.Wuqi.Webdiyer.AspNetPager()
        NewPage = pager
        pager.TemplateControl = Me
        pager.ApplyStyleSheetSkin(Me)
        pager.ID = "NewPage"
        pager.PageSize = 30
        pager.UrlPaging = True
        Dim parser As System.Web.UI.IParserAccessor = pager
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        RemoveHandler pager.PageChanging, AddressOf Me.NewPage_PageChanging
        AddHandler pager.PageChanging, AddressOf Me.NewPage_PageChanging
        Return pager
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Private Sub __BuildControlContent5(ByVal container As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = container
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim pager As Global.Wuqi.Webdiyer.AspNetPager = Me.__BuildControlNewPage()
        parser.AddParsedSubObject(pager)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Private Sub __BuildControlTree(ByVal page As admin_ebook_booklist_aspx)
        page.Title = ""
        page.MasterPageFile = "../list.master"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("seahchbox", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        MyBase.AddContentTemplate("menu", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent3)))
        MyBase.AddContentTemplate("contentlist", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent4)))
        MyBase.AddContentTemplate("pages", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent5)))
        Dim parser As System.Web.UI.IParserAccessor = page
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(admin_ebook_booklist_aspx.__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(admin_ebook_booklist_aspx.__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Public Overrides Function GetTypeHashCode() As Integer
        Return 633010686
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
