' Builds the control tree for the admin site-list page and hands all behaviour to the inherited
' sitelist class, which owns the linkAdd, btnDelete and grdSite fields that the builders below
' assign. FrameworkInitialize runs __BuildControlTree, which registers five content templates for
' the master page "../list.master": a breadcrumb, an empty search slot, a toolbar, the site grid
' and an empty pager slot. The toolbar's select-all checkbox calls checkFan, which is only defined
' by the script that __RenderContent4 writes after the grid. Each button and grid event is wired
' to a base-class handler, so clicks and row binding run in sitelist. File dependencies are
' computed once in the constructor and attached on every request.
Imports Tordevik.Web
Namespace Global.ASP

Public Class admin_site_sitelist_aspx
    Inherits Tordevik.Web.Manage.Site.sitelist
    Implements Global.System.Web.SessionState.IRequiresSessionState, Global.System.Web.IHttpHandler

    ''' <summary>
    ''' Shared, so the dependency list is built once per application domain by the first instance
    ''' and reused by every later request.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Holds the wrapped dependency array from GetWrappedFileDependencies. It is passed to
    ''' AddWrappedFileDependencies in FrameworkInitialize, so it must be set before the first page
    ''' runs.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' Set on every instance, before the one-time block, so each page knows its own
        ' app-relative path.
        MyBase.AppRelativeVirtualPath = "~/admin/Site/sitelist.aspx"
        If Not __initialized Then
            ' The page, both masters and the footer user control are listed, so an edit to any of
            ' these four files invalidates the compiled page.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Site/sitelist.aspx"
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
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            ' CType throws InvalidCastException if the configured profile is not a DefaultProfile.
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

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal container As Global.System.Web.UI.Control)
        Dim accessor As Global.System.Web.UI.IParserAccessor = container
        ' Breadcrumb text for the "navigator" placeholder; the entity &gt; renders as ">".
        accessor.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt;站点管理" & vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal container As Global.System.Web.UI.Control)
        Dim accessor As Global.System.Web.UI.IParserAccessor = container
        ' Fills "seahchbox" with only a line break, so this page shows no search controls.
        accessor.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllinkAdd() As Global.System.Web.UI.HtmlControls.HtmlAnchor
        Dim anchor As New Global.System.Web.UI.HtmlControls.HtmlAnchor()
        ' Assigns the inherited linkAdd field so base-class code can reach the anchor.
        linkAdd = anchor
        anchor.TemplateControl = Me
        anchor.ID = "linkAdd"
        ' The returnUrl query value lets addsite.aspx send the user back to this list.
        anchor.HRef = "addsite.aspx?returnUrl=sitelist.aspx"
        Dim accessor As Global.System.Web.UI.IParserAccessor = anchor
        accessor.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        新增"))
        Return anchor
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnDelete() As Global.System.Web.UI.WebControls.LinkButton
        Dim button As New Global.System.Web.UI.WebControls.LinkButton()
        ' Assigns the inherited btnDelete field before the handler is attached.
        btnDelete = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnDelete"
        ' A confirm dialog runs first, and returning false from it stops the postback, so
        ' btnDelete_Click only runs after the user accepts.
        button.OnClientClick = "javascript:return confirm('警告：确定要删除吗？此操作将删除站点下所有信息，一旦删除数据不可恢复。请谨慎操作。');"
        Dim accessor As Global.System.Web.UI.IParserAccessor = button
        accessor.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("删除"))
        ' RemoveHandler before AddHandler leaves exactly one subscription to btnDelete_Click if
        ' this runs twice on the same control.
        RemoveHandler button.Click, AddressOf MyBase.btnDelete_Click
        AddHandler button.Click, AddressOf MyBase.btnDelete_Click
        Return button
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent3(ByVal container As Global.System.Web.UI.Control)
        Dim accessor As Global.System.Web.UI.IParserAccessor = container
        ' Plain HTML checkbox whose onclick calls checkFan. That function comes from the script
        ' written by __RenderContent4, and since it runs on click, render order does not matter.
        accessor.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "     <input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""checkAll"">全选</label> ┊ "))
        ' Toolbar order is select-all, add link, then bulk delete, separated by literal dividers.
        Dim anchor As Global.System.Web.UI.HtmlControls.HtmlAnchor = __BuildControllinkAdd()
        accessor.AddParsedSubObject(anchor)
        accessor.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(" ┊" & vbCrLf & "    "))
        Dim button As Global.System.Web.UI.WebControls.LinkButton = __BuildControlbtnDelete()
        accessor.AddParsedSubObject(button)
        accessor.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Global.System.Web.UI.WebControls.CheckBox
        Dim checkBox As New Global.System.Web.UI.WebControls.CheckBox()
        checkBox.TemplateControl = Me
        checkBox.ApplyStyleSheetSkin(Me)
        ' The same ID appears in every row, and the grid row acts as the naming container that
        ' keeps the client IDs unique. Base-class code can find each row's box by "CheckBox1".
        checkBox.ID = "CheckBox1"
        Return checkBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal container As Global.System.Web.UI.Control)
        Dim accessor As Global.System.Web.UI.IParserAccessor = container
        accessor.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim checkBox As Global.System.Web.UI.WebControls.CheckBox = __BuildControl__control5()
        accessor.AddParsedSubObject(checkBox)
        accessor.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                "))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal style As Global.System.Web.UI.WebControls.TableItemStyle)
        ' The select column is centred and 30 pixels wide.
        style.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Center
        style.Width = New Global.System.Web.UI.WebControls.Unit(30.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Global.System.Web.UI.WebControls.TemplateField
        Dim field As New Global.System.Web.UI.WebControls.TemplateField()
        ' The template is instantiated once per data row. Nothing is passed for the extract-values
        ' method, so no two-way binding values are read back from it.
        field.ItemTemplate = New Global.System.Web.UI.CompiledBindableTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control4), Nothing)
        field.HeaderText = "选择"
        __BuildControl__control6(field.ItemStyle)
        Return field
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As Global.System.Web.UI.WebControls.BoundField
        Dim field As New Global.System.Web.UI.WebControls.BoundField()
        ' Binds the SiteId field of each data item. The same field is the grid's data key.
        field.DataField = "SiteId"
        field.HeaderText = "编号"
        field.SortExpression = "SiteId"
        field.ItemStyle.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Center
        ' 30 pixels wide and centred, matching the select column.
        field.ItemStyle.Width = New Global.System.Web.UI.WebControls.Unit(30.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return field
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As Global.System.Web.UI.WebControls.HyperLink
        Dim link As New Global.System.Web.UI.WebControls.HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        ' No text or URL is set here. grdSite_RowDataBound is wired to every row and can find this
        ' link by "hyperLinkName".
        link.ID = "hyperLinkName"
        Return link
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal container As Global.System.Web.UI.Control)
        Dim accessor As Global.System.Web.UI.IParserAccessor = container
        accessor.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim link As Global.System.Web.UI.WebControls.HyperLink = __BuildControl__control10()
        accessor.AddParsedSubObject(link)
        accessor.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                "))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As Global.System.Web.UI.WebControls.TemplateField
        Dim field As New Global.System.Web.UI.WebControls.TemplateField()
        field.ItemTemplate = New Global.System.Web.UI.CompiledBindableTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control9), Nothing)
        field.HeaderText = "名称"
        Return field
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As Global.System.Web.UI.WebControls.BoundField
        Dim field As New Global.System.Web.UI.WebControls.BoundField()
        ' Shows the AbsoluteUrl field as plain bound text.
        field.DataField = "AbsoluteUrl"
        field.HeaderText = "域名"
        field.SortExpression = "AbsoluteUrl"
        Return field
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As Global.System.Web.UI.WebControls.HyperLink
        Dim link As New Global.System.Web.UI.WebControls.HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        ' Only the caption is set. The target URL is left for row-level code to find by
        ' "hyperLinkUpdate".
        link.ID = "hyperLinkUpdate"
        Dim accessor As Global.System.Web.UI.IParserAccessor = link
        accessor.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("修改"))
        Return link
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As Global.System.Web.UI.WebControls.LinkButton
        Dim button As New Global.System.Web.UI.WebControls.LinkButton()
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnDel"
        ' Clicking raises the grid's RowCommand with CommandName "DelItem", which
        ' grdSite_RowCommand handles. This deletes one row, whereas btnDelete acts on the toolbar
        ' level.
        button.CommandName = "DelItem"
        ' Same confirmation as the toolbar delete. Cancelling it stops the postback, so RowCommand
        ' never fires.
        button.OnClientClick = "javascript:return confirm('警告：确定要删除吗？此操作将删除站点下所有信息，一旦删除数据不可恢复。请谨慎操作。');"
        Dim accessor As Global.System.Web.UI.IParserAccessor = button
        accessor.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("删除"))
        Return button
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(ByVal container As Global.System.Web.UI.Control)
        Dim accessor As Global.System.Web.UI.IParserAccessor = container
        accessor.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim link As Global.System.Web.UI.WebControls.HyperLink = __BuildControl__control14()
        accessor.AddParsedSubObject(link)
        accessor.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim button As Global.System.Web.UI.WebControls.LinkButton = __BuildControl__control15()
        accessor.AddParsedSubObject(button)
        accessor.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                "))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal style As Global.System.Web.UI.WebControls.TableItemStyle)
        style.HorizontalAlign = Global.System.Web.UI.WebControls.HorizontalAlign.Center
        ' The action column is 80 pixels wide so the edit and delete links fit side by side.
        style.Width = New Global.System.Web.UI.WebControls.Unit(80.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As Global.System.Web.UI.WebControls.TemplateField
        Dim field As New Global.System.Web.UI.WebControls.TemplateField()
        field.ItemTemplate = New Global.System.Web.UI.CompiledBindableTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control13), Nothing)
        field.HeaderText = "操作"
        __BuildControl__control16(field.ItemStyle)
        Return field
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal columns As Global.System.Web.UI.WebControls.DataControlFieldCollection)
        ' Columns are added in display order: select, id, name, domain, actions. Row-level code
        ' that indexes cells by position depends on this order.
        Dim selectField As Global.System.Web.UI.WebControls.TemplateField = __BuildControl__control3()
        columns.Add(selectField)
        Dim idField As Global.System.Web.UI.WebControls.BoundField = __BuildControl__control7()
        columns.Add(idField)
        Dim nameField As Global.System.Web.UI.WebControls.TemplateField = __BuildControl__control8()
        columns.Add(nameField)
        Dim urlField As Global.System.Web.UI.WebControls.BoundField = __BuildControl__control11()
        columns.Add(urlField)
        Dim actionField As Global.System.Web.UI.WebControls.TemplateField = __BuildControl__control12()
        columns.Add(actionField)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlgrdSite() As Global.Tordevik.Control.GridView
        Dim grid As New Global.Tordevik.Control.GridView()
        ' Assigns the inherited grdSite field. __RenderContent4 later reads grdSite.ClientID, so
        ' this must happen before rendering.
        grdSite = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "grdSite"
        ' Auto-generation is off, so only the five columns built in __BuildControl__control2
        ' appear.
        grid.AutoGenerateColumns = False
        Dim keyNames(0) As String
        keyNames(0) = "SiteId"
        ' With SiteId as the only key, the base handlers can read each row's site id from
        ' DataKeys, for example DataKeys(rowIndex).Value.
        grid.DataKeyNames = keyNames
        grid.CssClass = "tab"
        grid.HeaderStyle.CssClass = "head"
        grid.Width = New Global.System.Web.UI.WebControls.Unit(100.0R, Global.System.Web.UI.WebControls.UnitType.Percentage)
        __BuildControl__control2(grid.Columns)
        ' Both RowCommand and RowDataBound go to base-class handlers, using the same
        ' remove-then-add pattern as btnDelete.
        RemoveHandler grid.RowCommand, AddressOf MyBase.grdSite_RowCommand
        AddHandler grid.RowCommand, AddressOf MyBase.grdSite_RowCommand
        RemoveHandler grid.RowDataBound, AddressOf MyBase.grdSite_RowDataBound
        AddHandler grid.RowDataBound, AddressOf MyBase.grdSite_RowDataBound
        Return grid
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent4(ByVal container As Global.System.Web.UI.Control)
        Dim grid As Global.Tordevik.Control.GridView = __BuildControlgrdSite()
        Dim accessor As Global.System.Web.UI.IParserAccessor = container
        ' The grid is the container's first child. __RenderContent4 depends on this because it
        ' renders Controls(0).
        accessor.AddParsedSubObject(grid)
        ' A custom render delegate replaces normal child rendering. It has to write the grid
        ' itself and then the script.
        container.SetRenderMethodDelegate(New Global.System.Web.UI.RenderMethod(AddressOf __RenderContent4))
    End Sub

    Private Sub __RenderContent4(ByVal writer As Global.System.Web.UI.HtmlTextWriter, ByVal parameterContainer As Global.System.Web.UI.Control)
        writer.Write(vbCrLf & "    ")
        ' Renders the grid built in __BuildControlContent4, which is the only child of the
        ' container.
        parameterContainer.Controls(0).RenderControl(writer)
        ' Starts the checkFan script. $get is the ASP.NET AJAX lookup and $ is jQuery, so both
        ' libraries must be loaded by the masters.
        writer.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "   " & vbCrLf & "function checkFan(obj)" & vbCrLf & "     {" & vbCrLf & "         var table = $get(""")
        ' The grid's ClientID is written into the script at render time, so checkFan finds the
        ' table even when the master prefixes its id.
        writer.Write(grdSite.ClientID)
        ' checkFan returns quietly if the table is missing. Otherwise it copies the select-all
        ' box's checked state onto every checkbox inside the grid.
        writer.Write(""");" & vbCrLf & "         if (table == null) {" & vbCrLf & "             return;" & vbCrLf & "         }" & vbCrLf & "         $(table).find(""input[type='checkbox']"").each(function() {" & vbCrLf & vbCrLf & "             $(this).attr(""checked"", $(obj).attr(""checked""));" & vbCrLf & "         });" & vbCrLf & "    }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent5(ByVal container As Global.System.Web.UI.Control)
        Dim accessor As Global.System.Web.UI.IParserAccessor = container
        ' Fills "pages" with only a line break, so no pager is placed in that slot.
        accessor.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal page As admin_site_sitelist_aspx)
        ' Set before the content templates so the page uses list.master as its layout.
        page.MasterPageFile = "../list.master"
        Me.InitializeCulture()
        ' Each placeholder name must match a ContentPlaceHolder ID in the master chain, or ASP.NET
        ' rejects the content. The names are used as they stand.
        MyBase.AddContentTemplate("navigator", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("seahchbox", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
        MyBase.AddContentTemplate("menu", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent3)))
        MyBase.AddContentTemplate("contentlist", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent4)))
        MyBase.AddContentTemplate("pages", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent5)))
        Dim accessor As Global.System.Web.UI.IParserAccessor = page
        ' With a master page, the page may only hold content templates and whitespace, so the top
        ' level gets line breaks only.
        accessor.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        accessor.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        accessor.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        accessor.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        accessor.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base runs first, then the tree is built, then the dependencies prepared in the
        ' constructor are attached. Building the tree needs a constructed page with its statics
        ' set.
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' Returns a fixed value, so it is the same for every instance of this page type.
        Return -375028761
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        ' Delegates straight to the Page pipeline, which runs FrameworkInitialize, the lifecycle
        ' events and rendering.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
