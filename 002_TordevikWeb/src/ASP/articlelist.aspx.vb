' Builds the page that lists the articles of one e-book chapter in the admin area, filling five
' placeholders of the ../list.master master page with a breadcrumb, an empty search area, a
' toolbar, a data grid and a pager. The constructor caches string resources and file dependencies
' once in shared fields. FrameworkInitialize then passes them to the base page and calls
' __BuildControlTree, which registers one template builder per placeholder. Each builder creates
' its controls, stores the named ones in fields inherited from articlelist, and attaches their
' events to handlers inherited from that class. The grid keys rows by ArticleId, and a script
' written after it lets the toolbar's select-all box tick every checkbox in the grid.
Imports Tordevik.Web
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Tordevik.Web.Manage

Namespace Global.ASP
Public Class admin_ebook_articlelist_aspx
    Inherits Tordevik.Web.Manage.ebook.articlelist
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Becomes True after the first constructor has filled the two shared fields below, so later
    ''' instances reuse those values instead of reading them again.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/ebook/articlelist.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' An upper bound of 3 gives four slots: the page file, the two master files and the
            ' footer user control, so a change to any of these files counts as a change to this
            ' page.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/ebook/articlelist.aspx"
            dependencies(1) = "~/admin/list.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Casts the request's profile to DefaultProfile, so members are only reachable in the base
    ''' DefaultProfile shape.
    ''' </summary>
    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return DirectCast(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    ''' <summary>
    ''' Assigns the link to the inherited HyperLinkChapterList field before returning it, so
    ''' base-class code can reach it; no URL or text is set here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkChapterList() As HyperLink
        Dim link As New HyperLink()
        HyperLinkChapterList = link
        link.TemplateControl = Me
        ' Applies the page theme's stylesheet skin to the control; the same call follows most of
        ' the control creations below.
        link.ApplyStyleSheetSkin(Me)
        link.ID = "HyperLinkChapterList"
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLiteralChapterTitle() As Literal
        Dim literalControl As New Literal()
        LiteralChapterTitle = literalControl
        literalControl.TemplateControl = Me
        literalControl.ID = "LiteralChapterTitle"
        Return literalControl
    End Function

    ''' <summary>
    ''' Fills the "navigator" placeholder with a breadcrumb. Controls render in the order they are
    ''' added: static home text, a link to booklist.aspx, the chapter link, a separator, the chapter
    ''' title literal, then the closing text.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;<a href=""booklist.aspx"">电子书管理</a>&gt;"))
        Dim chapterLink As HyperLink = __BuildControlHyperLinkChapterList()
        parser.AddParsedSubObject(chapterLink)
        parser.AddParsedSubObject(New LiteralControl(" &gt;"))
        Dim chapterTitle As Literal = __BuildControlLiteralChapterTitle()
        parser.AddParsedSubObject(chapterTitle)
        parser.AddParsedSubObject(New LiteralControl("&gt;内容管理" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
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

    ''' <summary>
    ''' Batch-delete button for the toolbar, stored in the inherited btnDelete field.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnDelete() As LinkButton
        Dim button As New LinkButton()
        btnDelete = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnDelete"
        ' The click script returns the result of a confirm dialog; when the user cancels it
        ' returns false and the browser skips the postback, so btnDeleteDown_Click runs only after
        ' the user confirms.
        button.OnClientClick = "javascript:return confirm('确定要删除吗？');"
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(New LiteralControl("删除"))
        ' Removing the handler before adding it keeps it attached once, even if the same button
        ' were wired twice.
        RemoveHandler button.Click, AddressOf MyBase.btnDeleteDown_Click
        AddHandler button.Click, AddressOf MyBase.btnDeleteDown_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent3(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <input type=""checkbox"" id=""checkAll"" onclick=""checkFan(this);"" /><label for=""checkAll"">全选</label>" & vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim addLink As HyperLink = __BuildControlhyperLinkAdd()
        parser.AddParsedSubObject(addLink)
        parser.AddParsedSubObject(New LiteralControl("&nbsp;"))
        Dim deleteButton As LinkButton = __BuildControlbtnDelete()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    ''' <summary>
    ''' No page field is assigned here because the template makes a separate CheckBox1 for each grid
    ''' row; it is reached through that row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBox1() As CheckBox
        Dim check As New CheckBox()
        check.TemplateControl = Me
        check.ApplyStyleSheetSkin(Me)
        check.ID = "CheckBox1"
        Return check
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlSelectTemplate(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim check As CheckBox = __BuildControlCheckBox1()
        parser.AddParsedSubObject(check)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    ''' <summary>
    ''' Centres the select column and fixes it at 30 pixels.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlSelectItemStyle(ByVal style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Center
        style.Width = New Unit(30.0, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlSelectField() As TemplateField
        Dim field As New TemplateField()
        ' Passing Nothing as the extract method means the template supplies no two-way bound
        ' values back from the row.
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlSelectTemplate), Nothing)
        field.HeaderText = "选择"
        __BuildControlSelectItemStyle(field.ItemStyle)
        Return field
    End Function

    ''' <summary>
    ''' One LabelTitle per row; its text is not set here and stays empty unless other code fills it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelTitle() As Label
        Dim titleLabel As New Label()
        titleLabel.TemplateControl = Me
        titleLabel.ApplyStyleSheetSkin(Me)
        titleLabel.ID = "LabelTitle"
        Return titleLabel
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTitleTemplate(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim titleLabel As Label = __BuildControlLabelTitle()
        parser.AddParsedSubObject(titleLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTitleField() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlTitleTemplate), Nothing)
        field.HeaderText = "标题"
        Return field
    End Function

    ''' <summary>
    ''' Edit link for each row; its NavigateUrl is not set in this method.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkUpdate() As HyperLink
        Dim link As New HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "hyperLinkUpdate"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("修改"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlBtnDel() As LinkButton
        Dim button As New LinkButton()
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnDel"
        ' With CommandName "Delete", a click raises the grid's RowCommand, handled by
        ' GridView1_RowCommand, which reads "Delete" from the event's CommandName. The confirm
        ' dialog gates the postback in the same way as the toolbar button.
        button.CommandName = "Delete"
        button.OnClientClick = "javascript:return confirm('确定要删除吗？');"
        button.ToolTip = "删除"
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(New LiteralControl("删除"))
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlActionTemplate(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim updateLink As HyperLink = __BuildControlHyperLinkUpdate()
        parser.AddParsedSubObject(updateLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim deleteButton As LinkButton = __BuildControlBtnDel()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlActionItemStyle(ByVal style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Center
        style.Width = New Unit(80.0, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlActionField() As TemplateField
        ' Action column holding the per-row edit link and delete button, centred and 80 pixels
        ' wide.
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlActionTemplate), Nothing)
        field.HeaderText = "操作"
        field.ItemStyle.Width = New Unit(80.0, UnitType.Pixel)
        __BuildControlActionItemStyle(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlColumns(ByVal columns As DataControlFieldCollection)
        Dim selectField As TemplateField = __BuildControlSelectField()
        columns.Add(selectField)
        Dim titleField As TemplateField = __BuildControlTitleField()
        columns.Add(titleField)
        Dim actionField As TemplateField = __BuildControlActionField()
        columns.Add(actionField)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlGridView1() As Tordevik.Control.GridView
        Dim grid As New Tordevik.Control.GridView()
        GridView1 = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "GridView1"
        ' With AutoGenerateColumns off, only the three template columns appear and no column is
        ' made for each data field.
        grid.AutoGenerateColumns = False
        grid.Width = New Unit(100.0, UnitType.Percentage)
        grid.CssClass = "tab"
        grid.HeaderStyle.CssClass = "head"
        grid.HeaderStyle.HorizontalAlign = HorizontalAlign.Center
        Dim keyNames(0) As String
        keyNames(0) = "ArticleId"
        ' Naming ArticleId as the single key makes DataKeys(rowIndex).Value return that row's
        ' ArticleId, which lets handlers identify the article from a row index.
        grid.DataKeyNames = keyNames
        __BuildControlColumns(grid.Columns)
        RemoveHandler grid.RowCommand, AddressOf MyBase.GridView1_RowCommand
        AddHandler grid.RowCommand, AddressOf MyBase.GridView1_RowCommand
        RemoveHandler grid.RowDataBound, AddressOf MyBase.GridView1_RowDataBound
        AddHandler grid.RowDataBound, AddressOf MyBase.GridView1_RowDataBound
        Return grid
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent4(ByVal container As Control)
        Dim grid As Tordevik.Control.GridView = __BuildControlGridView1()
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(grid)
        container.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent4))
    End Sub

    Private Sub __RenderContent4(ByVal writer As HtmlTextWriter, ByVal parameterContainer As Control)
        writer.Write(vbCrLf & "    ")
        ' Controls(0) is the grid, since __BuildControlContent4 adds it first and adds nothing
        ' else.
        parameterContainer.Controls(0).RenderControl(writer)
        ' The script uses $get to find the grid's table element, then jQuery sets every checkbox
        ' inside it to the checked state of the clicked box. checkAll sits outside the grid, so
        ' only the row checkboxes follow it.
        writer.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "        function checkFan(obj) {" & vbCrLf & "            var table = $get(""")
        ' ClientID is written at render time because the rendered id carries the prefixes of the
        ' master page's naming containers, so a fixed id in the script would not match the
        ' element.
        writer.Write(GridView1.ClientID)
        writer.Write(""");" & vbCrLf & "            $(table).find(""input[type='checkbox']"").each(function() {" & vbCrLf & vbCrLf & "                $(this).attr(""checked"", $(obj).attr(""checked""));" & vbCrLf & "            });" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlNewPage() As Wuqi.Webdiyer.AspNetPager
        Dim pager As New Wuqi.Webdiyer.AspNetPager()
        NewPage = pager
        pager.TemplateControl = Me
        pager.ApplyStyleSheetSkin(Me)
        pager.ID = "NewPage"
        pager.PageSize = 30
        pager.UrlPaging = True
        Dim parser As IParserAccessor = pager
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        ' Attaches the inherited NewPage_PageChanging handler once, using the same remove-then-add
        ' pattern as the buttons.
        RemoveHandler pager.PageChanging, AddressOf MyBase.NewPage_PageChanging
        AddHandler pager.PageChanging, AddressOf MyBase.NewPage_PageChanging
        Return pager
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent5(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim pager As Wuqi.Webdiyer.AspNetPager = __BuildControlNewPage()
        parser.AddParsedSubObject(pager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal page As admin_ebook_articlelist_aspx)
        page.Title = ""
        page.MasterPageFile = "../list.master"
        ' Culture is initialised before any templates are registered or built.
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("seahchbox", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        MyBase.AddContentTemplate("menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent3)))
        MyBase.AddContentTemplate("contentlist", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent4)))
        MyBase.AddContentTemplate("pages", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent5)))
        ' These line breaks are only the whitespace between the page's content blocks and render
        ' nothing visible.
        Dim parser As IParserAccessor = page
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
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
        ' Returns a fixed value, identical for every instance of this page type.
        Return -72641641
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
