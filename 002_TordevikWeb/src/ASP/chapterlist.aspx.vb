' Builds the control tree of an e-book's chapter-list admin page. It sets list.master as the
' master page and fills five of its placeholders with a breadcrumb, a select-all/add/delete
' toolbar, a chapter grid and a pager. The constructor fills shared fields with the string
' resource and the file-dependency list the first time it runs, and FrameworkInitialize uses them
' around __BuildControlTree. __BuildControlTree registers content templates whose builder methods
' create each control, store the named ones in fields inherited from the base page, and wire their
' events to base-class handlers. Grid rows come from per-item templates, and a render delegate
' writes the grid followed by the client script behind the select-all checkbox.
Imports Tordevik.Web
Imports Tordevik
Imports System.Data.SqlClient
Imports Wuqi.Webdiyer
Imports System.Web
Imports Tordevik.Web.UI
Imports System.Web.UI


Namespace Global.ASP
''' <summary>
''' The inherited page type supplies the control fields and event handlers that the builders below
''' fill and wire. IRequiresSessionState makes ASP.NET give each request read-write session state,
''' and IHttpHandler lets the page serve the request directly.
''' </summary>
Public Class admin_ebook_chapterlist_aspx
    Inherits Tordevik.Web.Manage.ebook.chapterlist
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Becomes True once the two shared fields below are filled, so later instances reuse them
    ''' instead of recomputing them.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Read once from the class and passed to every instance in FrameworkInitialize before its tree
    ''' is built.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' The wrapped dependency list shared by all instances; FrameworkInitialize adds it to each one
    ''' after the tree is built.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        ' Relative paths resolve against this path. For example, MasterPageFile "../list.master"
        ' from ~/admin/ebook/ gives ~/admin/list.master, which is the second dependency below.
        Me.AppRelativeVirtualPath = "~/admin/ebook/chapterlist.aspx"
        ' Only the first construction fills the shared fields; the flag is set last, after both
        ' fields are assigned.
        If Not admin_ebook_chapterlist_aspx.__initialized Then
            admin_ebook_chapterlist_aspx.__stringResource = Me.ReadStringResource()
            ' An upper bound of 3 gives four slots: the page, the two master files and the footer
            ' user control. Editing any of them counts as a change to this page.
            Dim dependencies() As String = New String(3) {}
            dependencies(0) = "~/admin/ebook/chapterlist.aspx"
            dependencies(1) = "~/admin/list.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            admin_ebook_chapterlist_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            admin_ebook_chapterlist_aspx.__initialized = True
        End If
    End Sub

    ''' <summary>
    ''' CType throws InvalidCastException on access if the configured profile is not a
    ''' DefaultProfile.
    ''' </summary>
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

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteralBookName() As System.Web.UI.WebControls.Literal
        Dim literal As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
        Me.LiteralBookName = literal
        literal.TemplateControl = Me
        literal.ID = "LiteralBookName"
        Return literal
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt;<a href=""booklist.aspx"">电子书管理</a>&gt;"))
        Dim bookName As System.Web.UI.WebControls.Literal = Me.__BuildControlLiteralBookName()
        parser.AddParsedSubObject(bookName)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("&gt;章节管理" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & " " & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhyperLinkAdd() As System.Web.UI.WebControls.HyperLink
        Dim link As System.Web.UI.WebControls.HyperLink = New System.Web.UI.WebControls.HyperLink()
        Me.hyperLinkAdd = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "hyperLinkAdd"
        Dim parser As System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("新增"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnDelete() As System.Web.UI.WebControls.LinkButton
        Dim button As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
        Me.btnDelete = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnDelete"
        button.OnClientClick = "javascript:return confirm('确定要删除吗？');"
        Dim parser As System.Web.UI.IParserAccessor = button
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("删除"))
        ' Removing before adding leaves exactly one subscription of the base handler on this new
        ' button.
        RemoveHandler button.Click, AddressOf MyBase.btnDeleteDown_Click
        AddHandler button.Click, AddressOf MyBase.btnDeleteDown_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent3(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <input type=""checkbox"" id=""checkAll"" onclick=""checkFan(this);"" /><label for=""checkAll"">全选</label>" & vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim addLink As System.Web.UI.WebControls.HyperLink = Me.__BuildControlhyperLinkAdd()
        parser.AddParsedSubObject(addLink)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("&nbsp;"))
        Dim deleteButton As System.Web.UI.WebControls.LinkButton = Me.__BuildControlbtnDelete()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As System.Web.UI.WebControls.CheckBox
        Dim checkBox As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
        checkBox.TemplateControl = Me
        checkBox.ApplyStyleSheetSkin(Me)
        checkBox.ID = "CheckBox1"
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim checkBox As System.Web.UI.WebControls.CheckBox = Me.__BuildControl__control5()
        parser.AddParsedSubObject(checkBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        ' Centres the selection cells and fixes them at 30 pixels wide.
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.Width = New System.Web.UI.WebControls.Unit(30.0R, System.Web.UI.WebControls.UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.WebControls.TemplateField
        ' The Nothing passed as the extract method means this template reads no two-way binding
        ' values back.
        Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control4), Nothing)
        field.HeaderText = "选择"
        Me.__BuildControl__control6(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As System.Web.UI.WebControls.BoundField
        Dim field As System.Web.UI.WebControls.BoundField = New System.Web.UI.WebControls.BoundField()
        ' Shows ChapterNumber as the order column. The row key is the separate ChapterId set in
        ' DataKeyNames, so the displayed number never identifies the chapter.
        field.DataField = "ChapterNumber"
        field.HeaderText = "序号"
        field.HeaderStyle.Width = New System.Web.UI.WebControls.Unit(50.0R, System.Web.UI.WebControls.UnitType.Pixel)
        field.HeaderStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        field.ItemStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As System.Web.UI.WebControls.Label
        Dim label As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "LabelTitle"
        ' LabelTitle gets no text here; it is the clickable target of the drop-down menu in the
        ' same row.
        label.CssClass = "ContextMenuLabel"
        Return label
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As AjaxControlToolkit.DropDownExtender
        Dim extender As AjaxControlToolkit.DropDownExtender = New AjaxControlToolkit.DropDownExtender()
        extender.TemplateControl = Me
        extender.ApplyStyleSheetSkin(Me)
        extender.ID = "DDE"
        extender.TargetControlID = "LabelTitle"
        extender.DropDownControlID = "DropPanel"
        Return extender
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As System.Web.UI.WebControls.HyperLink
        Dim link As System.Web.UI.WebControls.HyperLink = New System.Web.UI.WebControls.HyperLink()
        link.ApplyStyleSheetSkin(Me)
        link.ID = "hyperLinkArticlesAdd"
        link.CssClass = "ContextMenuItem"
        Dim parser As System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("添加内容"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As System.Web.UI.WebControls.HyperLink
        Dim link As System.Web.UI.WebControls.HyperLink = New System.Web.UI.WebControls.HyperLink()
        link.ApplyStyleSheetSkin(Me)
        link.ID = "hyperLinkArticles"
        link.CssClass = "ContextMenuItem"
        Dim parser As System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("管理内容"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As System.Web.UI.WebControls.Panel
        Dim panel As System.Web.UI.WebControls.Panel = New System.Web.UI.WebControls.Panel()
        panel.TemplateControl = Me
        panel.ApplyStyleSheetSkin(Me)
        panel.ID = "DropPanel"
        panel.CssClass = "ContextMenuPanel"
        CType(panel, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "display: none;" & vbCrLf & "                        text-align: left; visibility: hidden;")
        Dim parser As System.Web.UI.IParserAccessor = panel
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim addLink As System.Web.UI.WebControls.HyperLink = Me.__BuildControl__control13()
        parser.AddParsedSubObject(addLink)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim manageLink As System.Web.UI.WebControls.HyperLink = Me.__BuildControl__control14()
        parser.AddParsedSubObject(manageLink)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Return panel
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim titleLabel As System.Web.UI.WebControls.Label = Me.__BuildControl__control10()
        parser.AddParsedSubObject(titleLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim extender As AjaxControlToolkit.DropDownExtender = Me.__BuildControl__control11()
        parser.AddParsedSubObject(extender)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim dropPanel As System.Web.UI.WebControls.Panel = Me.__BuildControl__control12()
        parser.AddParsedSubObject(dropPanel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As System.Web.UI.WebControls.TemplateField
        Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control9), Nothing)
        field.HeaderText = "章节"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As System.Web.UI.WebControls.HyperLink
        Dim link As System.Web.UI.WebControls.HyperLink = New System.Web.UI.WebControls.HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "hyperLinkUpdate"
        Dim parser As System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("修改"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As System.Web.UI.WebControls.LinkButton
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

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim updateLink As System.Web.UI.WebControls.HyperLink = Me.__BuildControl__control17()
        parser.AddParsedSubObject(updateLink)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim deleteButton As System.Web.UI.WebControls.LinkButton = Me.__BuildControl__control18()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control19(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.Width = New System.Web.UI.WebControls.Unit(80.0R, System.Web.UI.WebControls.UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As System.Web.UI.WebControls.TemplateField
        ' ItemStyle.Width is set to 80 pixels here and again by __BuildControl__control19. Both
        ' values are the same, so the call order does not change the result.
        Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control16), Nothing)
        field.HeaderText = "操作"
        field.ItemStyle.Width = New System.Web.UI.WebControls.Unit(80.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Me.__BuildControl__control19(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.DataControlFieldCollection)
        Dim selectField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control3()
        __ctrl.Add(selectField)
        Dim numberField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control7()
        __ctrl.Add(numberField)
        Dim chapterField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control8()
        __ctrl.Add(chapterField)
        Dim actionField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control15()
        __ctrl.Add(actionField)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlGridView1() As Tordevik.Control.GridView
        Dim grid As Tordevik.Control.GridView = New Tordevik.Control.GridView()
        Me.GridView1 = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "GridView1"
        ' With auto-generation off, only the four columns declared below appear, not one column
        ' per data field.
        grid.AutoGenerateColumns = False
        grid.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Percentage)
        grid.CssClass = "tab"
        grid.HeaderStyle.CssClass = "head"
        grid.HeaderStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        ' One slot holds ChapterId, so each row's key can be read through DataKeys by the
        ' base-class handlers.
        Dim keyNames() As String = New String(0) {}
        keyNames(0) = "ChapterId"
        grid.DataKeyNames = keyNames
        Me.__BuildControl__control2(grid.Columns)
        ' Each base handler is removed and then added, so RowCommand and RowDataBound each carry
        ' exactly one subscription.
        RemoveHandler grid.RowCommand, AddressOf MyBase.GridView1_RowCommand
        AddHandler grid.RowCommand, AddressOf MyBase.GridView1_RowCommand
        RemoveHandler grid.RowDataBound, AddressOf MyBase.GridView1_RowDataBound
        AddHandler grid.RowDataBound, AddressOf MyBase.GridView1_RowDataBound
        Return grid
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent4(ByVal __ctrl As System.Web.UI.Control)
        Dim grid As Tordevik.Control.GridView = Me.__BuildControlGridView1()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(grid)
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderContent4))
    End Sub

    ''' <summary>
    ''' Renders Controls(0), which assumes the grid stays the first child. Adding a control ahead of
    ''' it would render the wrong one.
    ''' </summary>
    Private Sub __RenderContent4(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(0).RenderControl(__w)
        ' checkFan finds the grid's table with $get. It then uses jQuery to set every checkbox
        ' inside the table to the checked state of the clicked checkAll box.
        __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "        function checkFan(obj) {" & vbCrLf & "            var table = $get(""")
        ' The ClientID is written at render time because it includes naming-container prefixes
        ' from the master and content controls. A hard-coded "GridView1" would not match the
        ' rendered element.
        __w.Write(Me.GridView1.ClientID)
        __w.Write(""");" & vbCrLf & "            $(table).find(""input[type='checkbox']"").each(function() {" & vbCrLf & vbCrLf & "                $(this).attr(""checked"", $(obj).attr(""checked""));" & vbCrLf & "            });" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNewPage() As Wuqi.Webdiyer.AspNetPager
        Dim pager As Wuqi.Webdiyer.AspNetPager = New Wuqi.Webdiyer.AspNetPager()
        Me.NewPage = pager
        pager.TemplateControl = Me
        pager.ApplyStyleSheetSkin(Me)
        pager.ID = "NewPage"
        pager.PageSize = 30
        pager.UrlPaging = True
        Dim parser As System.Web.UI.IParserAccessor = pager
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        RemoveHandler pager.PageChanging, AddressOf MyBase.NewPage_PageChanging
        AddHandler pager.PageChanging, AddressOf MyBase.NewPage_PageChanging
        Return pager
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent5(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim pager As Wuqi.Webdiyer.AspNetPager = Me.__BuildControlNewPage()
        parser.AddParsedSubObject(pager)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_ebook_chapterlist_aspx)
        __ctrl.Title = ""
        __ctrl.MasterPageFile = "../list.master"
        Me.InitializeCulture()
        ' Each key must match a ContentPlaceHolder ID in list.master, including the spelling
        ' "seahchbox"; a key with no matching placeholder causes an error.
        Me.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("seahchbox", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Me.AddContentTemplate("menu", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent3)))
        Me.AddContentTemplate("contentlist", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent4)))
        Me.AddContentTemplate("pages", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent5)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Only line breaks sit outside the content templates, so all visible markup comes through
        ' the master page's placeholders.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(admin_ebook_chapterlist_aspx.__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(admin_ebook_chapterlist_aspx.__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -701732136
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
