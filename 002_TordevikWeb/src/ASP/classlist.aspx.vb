' Builds the control tree of an admin page that lists friend-link categories, inside the master
' page "../list.master", and hooks its controls to handlers inherited from
' Tordevik.Web.Manage.FriendLink.classlist. FrameworkInitialize calls __BuildControlTree, which
' registers one template per content placeholder: a breadcrumb, a search box, a toolbar, the
' category grid and a pager. Each template method creates its controls, stores the named ones in
' inherited fields such as txtSearch and LinkClassGrid, and wires their events. Shared fields
' cache the string resource and file dependencies once, and every instance then reuses them. The
' grid's content area renders through a custom delegate, which emits a select-all script before
' the grid itself.
Imports Tordevik.Web
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace Global.ASP
    Public Class admin_link_classlist_aspx
        Inherits Tordevik.Web.Manage.FriendLink.classlist
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Shared by every instance, so the one-time setup in the constructor runs only for the
        ''' first page object created in the process.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Set once in the constructor from ReadStringResource. FrameworkInitialize then hands it
        ''' to each instance through SetStringResourcePointer.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the four files listed in the constructor. FrameworkInitialize attaches
        ''' it to every instance so that an edit to any of those files marks the page stale.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance before anything else, because relative paths such as
            ' MasterPageFile "../list.master" resolve against it: "~/admin/Link/" plus
            ' "../list.master" gives "~/admin/list.master", the second dependency below.
            Me.AppRelativeVirtualPath = "~/admin/Link/classlist.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' New String(3) allocates four slots (indexes 0 to 3), one for each file whose
                ' change should invalidate the page.
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/admin/Link/classlist.aspx"
                dependencies(1) = "~/admin/list.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Typed access to the request's profile. The cast assumes Context.Profile is a
        ''' DefaultProfile.
        ''' </summary>
        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal container As Control)
            ' Every template builder adds children through IParserAccessor, so they join the
            ' container in the order the calls are made.
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt; 友情链接分类管理" & vbCrLf))
        End Sub

        ''' <summary>
        ''' Creates the search text box and stores it in the inherited txtSearch field, where the
        ''' search handler can read what was typed.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSearch() As TextBox
            Dim textBox As New TextBox()
            txtSearch = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtSearch"
            Return textBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSearch() As Button
            Dim button As New Button()
            btnSearch = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnSearch"
            button.Text = "搜 索"
            ' Removing the handler before adding it keeps btnSearch_Click attached exactly once.
            ' RemoveHandler does nothing when the handler is not yet attached.
            RemoveHandler button.Click, AddressOf btnSearch_Click
            AddHandler button.Click, AddressOf btnSearch_Click
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal container As Control)
            Dim parser As IParserAccessor = container
            ' The markup literal ends with the field label, so the text box added next sits right
            ' after it inside the "content" div.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""m_contentSearch"">" & vbCrLf & "        <div class=""subject"">" & vbCrLf & "            <a href=""#"" class=""searchBtnFoldUp""></a>" & vbCrLf & "        </div>" & vbCrLf & "        <div class=""content"">" & vbCrLf & "            类型名称："))
            Dim searchBox As TextBox = __BuildControltxtSearch()
            parser.AddParsedSubObject(searchBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim searchButton As Button = __BuildControlbtnSearch()
            parser.AddParsedSubObject(searchButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' The add-category link is a server-side HtmlAnchor stored in linkClassAdd, so inherited
        ''' code can reach it. Its static target is classadd.aspx, relative to the page's folder.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControllinkClassAdd() As HtmlAnchor
            Dim anchor As New HtmlAnchor()
            linkClassAdd = anchor
            anchor.TemplateControl = Me
            anchor.HRef = "classadd.aspx"
            anchor.ID = "linkClassAdd"
            Dim parser As IParserAccessor = anchor
            parser.AddParsedSubObject(New LiteralControl("新增分类"))
            Return anchor
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnDelClass() As LinkButton
            Dim linkButton As New LinkButton()
            btnDelClass = linkButton
            linkButton.TemplateControl = Me
            linkButton.ApplyStyleSheetSkin(Me)
            linkButton.ID = "btnDelClass"
            ' When the client-side confirm returns false, the postback is cancelled and
            ' btnDelClass_Click never runs.
            linkButton.OnClientClick = "return window.confirm('确定要删除所选中的友情链接分类吗？')"
            Dim parser As IParserAccessor = linkButton
            parser.AddParsedSubObject(New LiteralControl("删除分类"))
            RemoveHandler linkButton.Click, AddressOf btnDelClass_Click
            AddHandler linkButton.Click, AddressOf btnDelClass_Click
            Return linkButton
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent3(ByVal container As Control)
            Dim parser As IParserAccessor = container
            ' The "checkAll" checkbox calls checkFan, which __RenderContent4 defines with the
            ' grid's client id, to set every checkbox in the grid to this box's checked state.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <input type=""checkbox"" id=""checkAll"" onclick=""checkFan(this);"" /><label for=""checkAll"">全选</label>" & vbCrLf & "    ┊ "))
            Dim addAnchor As HtmlAnchor = __BuildControllinkClassAdd()
            parser.AddParsedSubObject(addAnchor)
            parser.AddParsedSubObject(New LiteralControl(" ┊" & vbCrLf & "    "))
            Dim deleteButton As LinkButton = __BuildControlbtnDelClass()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildSelectCheckBox() As CheckBox
            Dim checkBox As New CheckBox()
            checkBox.TemplateControl = Me
            checkBox.ApplyStyleSheetSkin(Me)
            checkBox.ID = "CheckBox1"
            Return checkBox
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildSelectTemplate(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim checkBox As CheckBox = BuildSelectCheckBox()
            parser.AddParsedSubObject(checkBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildSelectItemStyle(ByVal style As TableItemStyle)
            style.HorizontalAlign = HorizontalAlign.Center
            ' Item cells are 30 px wide while the header below is 40 px, so the header's width is
            ' the one that governs the column.
            style.Width = New Unit(30.0, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildSelectHeaderStyle(ByVal style As TableItemStyle)
            style.HorizontalAlign = HorizontalAlign.Center
            style.Width = New Unit(40.0, UnitType.Pixel)
            style.CssClass = "head"
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildSelectField() As TemplateField
            Dim field As New TemplateField()
            ' The second argument is Nothing, so the template binds one way only: no values are
            ' extracted back from the checkbox on update.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildSelectTemplate), Nothing)
            field.HeaderText = "选择"
            BuildSelectItemStyle(field.ItemStyle)
            BuildSelectHeaderStyle(field.HeaderStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildClassNameLabel() As Label
            Dim label As New Label()
            label.TemplateControl = Me
            label.ApplyStyleSheetSkin(Me)
            label.ID = "labClassName"
            label.CssClass = "ContextMenuLabel"
            ' display:block makes the label fill its cell, so the whole cell acts as the drop-down
            ' target.
            CType(label, IAttributeAccessor).SetAttribute("Style", "display: block;")
            AddHandler label.DataBinding, AddressOf __DataBinding__control10
            Return label
        End Function

        ''' <summary>
        ''' Runs when the label data-binds inside a grid row. Me.Eval reads "ClassName" from the row
        ''' currently being bound and converts it with the current culture; a DBNull value becomes
        ''' an empty string.
        ''' </summary>
        Public Sub __DataBinding__control10(ByVal sender As Object, ByVal e As EventArgs)
            Dim label As Label = CType(sender, Label)
            Dim dataItemContainer As IDataItemContainer = CType(label.BindingContainer, IDataItemContainer)
            label.Text = Convert.ToString(Me.Eval("ClassName"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildDropDownExtender() As AjaxControlToolkit.DropDownExtender
            Dim extender As New AjaxControlToolkit.DropDownExtender()
            extender.TemplateControl = Me
            extender.ApplyStyleSheetSkin(Me)
            extender.ID = "DDE"
            ' Both ids are resolved inside the same row's template, so each row's extender pairs
            ' with that row's label and panel.
            extender.TargetControlID = "labClassName"
            extender.DropDownControlID = "DropPanel"
            Return extender
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildLinkListLink() As HyperLink
            Dim link As New HyperLink()
            ' The two menu links get text but no target URL here, and both stay inside the hidden
            ' DropPanel.
            link.ApplyStyleSheetSkin(Me)
            link.ID = "HyperLinkLinkList"
            link.CssClass = "ContextMenuItem"
            link.Text = "链接列表"
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildAddLinkLink() As HyperLink
            Dim link As New HyperLink()
            link.ApplyStyleSheetSkin(Me)
            link.ID = "HyperLinkAddLink"
            link.CssClass = "ContextMenuItem"
            link.Text = "新增链接"
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildDropPanel() As Panel
            Dim panel As New Panel()
            panel.TemplateControl = Me
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "DropPanel"
            panel.CssClass = "ContextMenuPanel"
            ' The panel starts hidden through both display and visibility. It shows only when the
            ' drop-down extender displays it as the menu.
            CType(panel, IAttributeAccessor).SetAttribute("Style", "display: none;" & vbCrLf & "                        text-align: left; visibility: hidden;")
            Dim parser As IParserAccessor = panel
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim linkList As HyperLink = BuildLinkListLink()
            parser.AddParsedSubObject(linkList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim addLink As HyperLink = BuildAddLinkLink()
            parser.AddParsedSubObject(addLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildClassNameTemplate(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim label As Label = BuildClassNameLabel()
            parser.AddParsedSubObject(label)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim extender As AjaxControlToolkit.DropDownExtender = BuildDropDownExtender()
            parser.AddParsedSubObject(extender)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim panel As Panel = BuildDropPanel()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildClassNameItemStyle(ByVal style As TableItemStyle)
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildClassNameField() As TemplateField
            Dim field As New TemplateField()
            ' Same one-way template setup as the select column, with BuildClassNameTemplate
            ' instantiated per row.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildClassNameTemplate), Nothing)
            field.HeaderText = "分类名称"
            field.HeaderStyle.CssClass = "head"
            BuildClassNameItemStyle(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildCreatorHeaderStyle(ByVal style As TableItemStyle)
            style.Width = New Unit(100.0, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildCreatorItemStyle(ByVal style As TableItemStyle)
            style.Width = New Unit(100.0, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildCreatorField() As BoundField
            Dim field As New BoundField()
            ' Bound straight to the "Creator" field of each data item, with no template.
            field.DataField = "Creator"
            field.HeaderStyle.CssClass = "head"
            field.HeaderText = "创建人"
            BuildCreatorHeaderStyle(field.HeaderStyle)
            BuildCreatorItemStyle(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildCreateDateHeaderStyle(ByVal style As TableItemStyle)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildCreateDateItemStyle(ByVal style As TableItemStyle)
            style.Width = New Unit(150.0, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildCreateDateField() As BoundField
            Dim field As New BoundField()
            ' "CreateDate" renders with the BoundField's default formatting, since no
            ' DataFormatString is set.
            field.DataField = "CreateDate"
            field.HeaderStyle.CssClass = "head"
            field.HeaderText = "创建日期"
            BuildCreateDateHeaderStyle(field.HeaderStyle)
            BuildCreateDateItemStyle(field.ItemStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildEditLink() As HyperLink
            Dim link As New HyperLink()
            link.TemplateControl = Me
            link.ApplyStyleSheetSkin(Me)
            link.ID = "HyperLinkEdit"
            link.Text = "修改"
            Return link
        End Function

        <DebuggerNonUserCode()>
        Private Function BuildDeleteButton() As LinkButton
            Dim linkButton As New LinkButton()
            linkButton.TemplateControl = Me
            linkButton.ApplyStyleSheetSkin(Me)
            linkButton.ID = "LinkButtonDelete"
            ' The "Delete" command name makes a click bubble up as a grid RowCommand, which
            ' reaches ShortcutGrid_RowCommand with the row's index as the argument.
            linkButton.CommandName = "Delete"
            Dim parser As IParserAccessor = linkButton
            parser.AddParsedSubObject(New LiteralControl("删除"))
            Return linkButton
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildOperationTemplate(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim editLink As HyperLink = BuildEditLink()
            parser.AddParsedSubObject(editLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteButton As LinkButton = BuildDeleteButton()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildOperationItemStyle(ByVal style As TableItemStyle)
            ' Setting an empty CssClass leaves the operation cells without a class, even where
            ' neighbouring columns use "head" on their headers.
            style.CssClass = ""
            style.HorizontalAlign = HorizontalAlign.Center
        End Sub

        <DebuggerNonUserCode()>
        Private Sub BuildOperationHeaderStyle(ByVal style As TableItemStyle)
            style.HorizontalAlign = HorizontalAlign.Center
            style.Width = New Unit(120.0, UnitType.Pixel)
            style.CssClass = "head"
        End Sub

        <DebuggerNonUserCode()>
        Private Function BuildOperationField() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf BuildOperationTemplate), Nothing)
            field.HeaderText = "操作"
            BuildOperationItemStyle(field.ItemStyle)
            BuildOperationHeaderStyle(field.HeaderStyle)
            Return field
        End Function

        <DebuggerNonUserCode()>
        Private Sub BuildGridColumns(ByVal columns As DataControlFieldCollection)
            ' Columns are added left to right in this order: select, name, creator, date,
            ' operations. Inherited code that addresses cells by index depends on this order.
            Dim selectField As TemplateField = BuildSelectField()
            columns.Add(selectField)
            Dim classNameField As TemplateField = BuildClassNameField()
            columns.Add(classNameField)
            Dim creatorField As BoundField = BuildCreatorField()
            columns.Add(creatorField)
            Dim createDateField As BoundField = BuildCreateDateField()
            columns.Add(createDateField)
            Dim operationField As TemplateField = BuildOperationField()
            columns.Add(operationField)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlLinkClassGrid() As GridView
            Dim grid As New GridView()
            LinkClassGrid = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "LinkClassGrid"
            ' Turning off auto-generation means only the five columns from BuildGridColumns
            ' appear.
            grid.AutoGenerateColumns = False
            ' "ClassId" becomes the grid's data key, so handlers can read each row's id from
            ' DataKeys by row index without showing it in a column.
            Dim keyNames As String() = New String(0) {}
            keyNames(0) = "ClassId"
            grid.DataKeyNames = keyNames
            grid.CssClass = "tab"
            grid.Width = New Unit(100.0, UnitType.Percentage)
            BuildGridColumns(grid.Columns)
            ' menuOperation_RowDataBound runs once per row after binding, when the row's template
            ' controls already exist.
            RemoveHandler grid.RowDataBound, AddressOf menuOperation_RowDataBound
            AddHandler grid.RowDataBound, AddressOf menuOperation_RowDataBound
            RemoveHandler grid.RowCommand, AddressOf ShortcutGrid_RowCommand
            AddHandler grid.RowCommand, AddressOf ShortcutGrid_RowCommand
            Return grid
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent4(ByVal container As Control)
            Dim grid As GridView = __BuildControlLinkClassGrid()
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(grid)
            ' The render delegate replaces the container's normal child rendering, so the grid
            ' appears only where __RenderContent4 writes it.
            container.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent4))
        End Sub

        Private Sub __RenderContent4(ByVal writer As HtmlTextWriter, ByVal parameterContainer As Control)
            ' The script resolves the table with $get using the grid's ClientID, written in at
            ' render time. The id then stays correct under the master page's naming containers.
            writer.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "        function checkFan(obj) {" & vbCrLf & "            var table = $get(""")
            writer.Write(LinkClassGrid.ClientID)
            ' checkFan copies the header checkbox's checked attribute to every checkbox inside the
            ' grid table, and returns at once if the table is not found.
            writer.Write(""")" & vbCrLf & "            if (table == null) return;" & vbCrLf & "            $(table).find(""input[type='checkbox']"").each(function() {" & vbCrLf & vbCrLf & "                $(this).attr(""checked"", $(obj).attr(""checked""));" & vbCrLf & "            });" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf & "    ")
            ' Controls(0) is the grid, the only child __BuildControlContent4 adds. Adding another
            ' child before it would render the wrong control here.
            parameterContainer.Controls(0).RenderControl(writer)
            writer.Write(vbCrLf)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlLinkClassPage() As Wuqi.Webdiyer.AspNetPager
            Dim pager As New Wuqi.Webdiyer.AspNetPager()
            LinkClassPage = pager
            pager.TemplateControl = Me
            pager.ApplyStyleSheetSkin(Me)
            pager.ID = "LinkClassPage"
            ' With URL paging, the pager carries the page index in the query string, so changing
            ' pages issues a fresh GET rather than a postback.
            pager.UrlPaging = True
            Dim parser As IParserAccessor = pager
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            ' operationPage_PageChanging is attached once, using the same remove-then-add pattern
            ' as the other handlers.
            RemoveHandler pager.PageChanging, AddressOf operationPage_PageChanging
            AddHandler pager.PageChanging, AddressOf operationPage_PageChanging
            Return pager
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent5(ByVal container As Control)
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim pager As Wuqi.Webdiyer.AspNetPager = __BuildControlLinkClassPage()
            parser.AddParsedSubObject(pager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal page As admin_link_classlist_aspx)
            ' Setting the master page here, during FrameworkInitialize, happens before the master
            ' is applied. The content templates below then have placeholders to fill.
            page.MasterPageFile = "../list.master"
            page.Title = "无标题页"
            Me.InitializeCulture()
            ' Each key must equal a ContentPlaceHolder id in the master. A template whose key
            ' matches no placeholder causes an error when the master is applied.
            Me.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Me.AddContentTemplate("seahchbox", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Me.AddContentTemplate("menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent3)))
            Me.AddContentTemplate("contentlist", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent4)))
            Me.AddContentTemplate("pages", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent5)))
            ' The newline literals are whitespace between the Content blocks. The master replaces
            ' the page's own children, so they add nothing to the output.
            Dim parser As IParserAccessor = page
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base initialisation runs first. The string pointer is set before the tree is
            ' built, and the dependencies are attached after it.
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Fixed value, identical for every instance of this page type.
            Return -499134557
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            ' Delegates unchanged to the base page, so request processing follows the normal page
            ' lifecycle.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
