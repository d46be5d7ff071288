' Builds the shortcut-menu admin list page on top of its base page class. The page has a
' breadcrumb, a search box and button, a toolbar with select-all, add and delete actions, and a
' GridView of shortcuts, each placed into a named content region of the list.master master page.
' FrameworkInitialize first points the page at its shared string resource and then builds the
' control tree. The render delegates created there later interleave child controls with literal
' markup and spans from that resource. Buttons and grid events go to handlers on the base class,
' while per-row links read ShortcutId during data binding and the base class's checkShortcutEdit
' flag decides whether the edit link navigates or is marked disabled.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP

    ''' <summary>
    ''' Serves as the HTTP handler for ~/admin/Menu/adminshortcutlist.aspx; IRequiresSessionState
    ''' makes the runtime give each request read-write session access before the page runs.
    ''' </summary>
    Public Class admin_menu_adminshortcutlist_aspx
        Inherits Tordevik.Web.Manage.[Module].adminshortcutlist
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Set by the first constructor run, so the resource read and the dependency list happen
        ''' once per application domain rather than on every request.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the string resource whose byte spans the render methods copy out through
        ''' WriteUTF8ResourceString; it is installed on each instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the four file paths listed in the constructor, added to each instance in
        ''' FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, not just the first, because the relative master path
            ' ../list.master is resolved against this location.
            MyBase.AppRelativeVirtualPath = "~/admin/Menu/adminshortcutlist.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' Dim(3) gives four slots, indices 0 to 3, one per file: the page itself, both
                ' master pages and the footer user control.
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/Menu/adminshortcutlist.aspx"
                dependencies(1) = "~/admin/list.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                ' The flag is set last, so a constructor that throws earlier leaves it False and
                ' the next instance retries the whole setup.
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Casts the request's profile with CType, so a profile of any other type raises an
        ''' InvalidCastException here instead of yielding Nothing.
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
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Static breadcrumb for the navigator region; it holds no server controls, so no
            ' render delegate is needed and the literal renders as is.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        首页 &gt; <a href=""#"">后台快捷方式菜单管理</a>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSearch() As TextBox
            Dim txt As TextBox = New TextBox()
            ' Assigns the base class's txtSearch field so its handlers can read the entered text
            ' after a postback.
            txtSearch = txt
            txt.TemplateControl = Me
            ' The page's style sheet theme is applied before ID and other properties are set, so
            ' any value set afterwards takes precedence over the skin.
            txt.ApplyStyleSheetSkin(Me)
            txt.ID = "txtSearch"
            Return txt
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSearch() As Button
            Dim btn As Button = New Button()
            btnSearch = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnSearch"
            btn.Text = "搜 索"
            ' Removing before adding leaves a single attachment if the handler is already wired
            ' once; RemoveHandler on a handler that is not attached does nothing.
            RemoveHandler btn.Click, AddressOf MyBase.btnSearch_Click
            AddHandler btn.Click, AddressOf MyBase.btnSearch_Click
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            ' The textbox must be added before the button, because __RenderContent2 renders them
            ' by position as Controls(0) and Controls(1).
            Dim txt As TextBox = __BuildControltxtSearch()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(txt)
            Dim btn As Button = __BuildControlbtnSearch()
            parser.AddParsedSubObject(btn)
            ' Once a render delegate is set, the region renders only through __RenderContent2
            ' rather than by listing its children, so all markup between the controls comes from
            ' that method.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent2))
        End Sub

        Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            ' Opens a script block whose jQuery selector is completed by the grid's ClientID
            ' written next; the rest of the output continues from the resource span.
            __w.Write(vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "//<![CDATA[" & vbCrLf & " $(document).ready(function() {" & vbCrLf & "$(""#")
            __w.Write(ShortcutGrid.ClientID)
            ' Writes a fixed span of the shared string resource installed in FrameworkInitialize,
            ' so this method depends on that pointer being set before rendering.
            MyBase.WriteUTF8ResourceString(__w, 360690, 378, False)
            ' Renders the search textbox and, after an indent, the search button, using the child
            ' positions fixed in __BuildControlContent2.
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & "        ")
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf & "       </div>" & vbCrLf & "    </div>" & vbCrLf)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnAdd() As LinkButton
            Dim btn As LinkButton = New LinkButton()
            ' Fills the base class's btnAdd field so its code can reach the link.
            btnAdd = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnAdd"
            Dim parser As IParserAccessor = btn
            ' The visible text is a child literal rather than the Text property, so it renders as
            ' the anchor's body.
            parser.AddParsedSubObject(New LiteralControl("新增快捷方式"))
            RemoveHandler btn.Click, AddressOf MyBase.btnAdd_Click
            AddHandler btn.Click, AddressOf MyBase.btnAdd_Click
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnUnLock() As LinkButton
            Dim btn As LinkButton = New LinkButton()
            btnUnLock = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnUnLock"
            ' The postback runs only when the client function getCheckNum returns a truthy value;
            ' a false return cancels the click before btnUnLock_Click can run.
            btn.OnClientClick = "return getCheckNum()"
            Dim parser As IParserAccessor = btn
            parser.AddParsedSubObject(New LiteralControl("删除快捷方式"))
            RemoveHandler btn.Click, AddressOf MyBase.btnUnLock_Click
            AddHandler btn.Click, AddressOf MyBase.btnUnLock_Click
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent3(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Plain HTML select-all checkbox that calls checkFan; it has no name attribute, so the
            ' browser does not submit its state with the form.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""checkAll"">全选</label>" & vbCrLf & "    ┊ "))
            Dim addButton As LinkButton = __BuildControlbtnAdd()
            parser.AddParsedSubObject(addButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    ┊ "))
            Dim unLockButton As LinkButton = __BuildControlbtnUnLock()
            parser.AddParsedSubObject(unLockButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As CheckBox
            Dim chk As CheckBox = New CheckBox()
            chk.TemplateControl = Me
            chk.ApplyStyleSheetSkin(Me)
            ' Each row gets its own CheckBox1 instance; the row's naming container keeps the
            ' rendered client IDs distinct, so lookups by this ID are made per row.
            chk.ID = "CheckBox1"
            Return chk
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim chk As CheckBox = __BuildControl__control5()
            parser.AddParsedSubObject(chk)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As TableItemStyle)
            ' Fixes the selection column's cells at 30 pixels wide, centred.
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.Width = New Unit(30.0R, UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.CssClass = "head"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As TemplateField
            Dim field As TemplateField = New TemplateField()
            ' The template builder calls __BuildControl__control4 once per row, creating a fresh
            ' checkbox in each row's container; Nothing supplies no two-way extraction method.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control4), Nothing)
            field.HeaderText = "选择"
            __BuildControl__control6(field.ItemStyle)
            __BuildControl__control7(field.HeaderStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As Label
            Dim lbl As Label = New Label()
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            ' This ID must match TargetControlID on the DropDownExtender built in
            ' __BuildControl__control11, which resolves it within the same row.
            lbl.ID = "labOperationName"
            lbl.CssClass = "ContextMenuLabel"
            ' Set as a raw attribute, so display: block is written verbatim into the span's style
            ' attribute.
            CType(lbl, IAttributeAccessor).SetAttribute("Style", "display: block;")
            ' No RemoveHandler is needed because this label is newly created each time the
            ' template builds a row.
            AddHandler lbl.DataBinding, AddressOf __DataBinding__control10
            Return lbl
        End Function

        Public Sub __DataBinding__control10(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim lbl As Label = CType(sender, Label)
            Dim container As IDataItemContainer = CType(lbl.BindingContainer, IDataItemContainer)
            ' Eval reads ShortcutName from the data item currently being bound, which is this
            ' row's record, and formats it with the current culture; a Nothing or DBNull value
            ' becomes an empty string.
            lbl.Text = System.Convert.ToString(MyBase.Eval("ShortcutName"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As AjaxControlToolkit.DropDownExtender
            Dim extender As AjaxControlToolkit.DropDownExtender = New AjaxControlToolkit.DropDownExtender()
            extender.TemplateControl = Me
            extender.ApplyStyleSheetSkin(Me)
            extender.ID = "DDE"
            ' Both IDs are plain control IDs resolved inside the row, so each row's name label
            ' opens that same row's DropPanel.
            extender.TargetControlID = "labOperationName"
            extender.DropDownControlID = "DropPanel"
            Return extender
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As DataBoundLiteralControl
            ' Two static strings and one data-bound slot render interleaved as static 0, bound 0,
            ' static 1; for ShortcutId 7 this yields shortcutinfo.aspx?shortcutId=7&returnUrl=...
            ' followed by the start of the edit link's onclick.
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                        <a href=""shortcutinfo.aspx?shortcutId=")
            literal.SetStaticString(1, "&returnUrl=adminshortcutlist.aspx""" & vbCrLf & "                            class=""ContextMenuItem"">查看</a> <a href=""#"" class=""ContextMenuItem"" onclick=""if('")
            AddHandler literal.DataBinding, AddressOf __DataBind__control13
            Return literal
        End Function

        Public Sub __DataBind__control13(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' Fills the single bound slot between the two static strings with this row's
            ' ShortcutId.
            literal.SetDataBoundString(0, System.Convert.ToString(MyBase.Eval("ShortcutId"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As DataBoundLiteralControl
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ' Begins right after the Boolean written by __Render__control12, turning it into a
            ' string test: with checkShortcutEdit True the onclick reads if('True' == 'True') and
            ' navigates, with False the test fails and nothing happens.
            literal.SetStaticString(0, "' == 'True')window.location.href='updateshortcut.aspx?shortcutId=")
            ' Ends by closing the onclick attribute and leaving a space, so the optional disabled
            ' attribute written next lands inside the same anchor tag.
            literal.SetStaticString(1, "&updateType=admin&returnUrl=adminshortcutlist.aspx'"" ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control14
            Return literal
        End Function

        Public Sub __DataBind__control14(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            literal.SetDataBoundString(0, System.Convert.ToString(MyBase.Eval("ShortcutId"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As DataBoundLiteralControl
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ' Starts with the > that closes the edit anchor, after any disabled attribute, and
            ' then opens the delete link.
            literal.SetStaticString(0, ">" & vbCrLf & "                        修改</a> <a href=""menu.aspx?type=deleteshortcut&menuIdList=")
            ' The delete link follows its href only when the confirm dialog returns true.
            literal.SetStaticString(1, "&returnUrl=adminshortcutlist.aspx""" & vbCrLf & "                                    class=""ContextMenuItem"" onclick=""return window.confirm('您确定要删除所选中的快捷方式吗？')"">删除</a>" & vbCrLf & "                    ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control15
            Return literal
        End Function

        Public Sub __DataBind__control15(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            ' Places this row's ShortcutId in menuIdList, so each delete link names exactly one
            ' shortcut.
            literal.SetDataBoundString(0, System.Convert.ToString(MyBase.Eval("ShortcutId"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As Panel
            Dim pnl As Panel = New Panel()
            pnl.TemplateControl = Me
            pnl.ApplyStyleSheetSkin(Me)
            pnl.ID = "DropPanel"
            pnl.CssClass = "ContextMenuPanel"
            ' Starts hidden through both display and visibility, so the menu stays out of view
            ' until the extender shows it for its row.
            CType(pnl, IAttributeAccessor).SetAttribute("Style", "display: none;" & vbCrLf & "                        text-align: left; visibility: hidden;")
            Dim viewLink As DataBoundLiteralControl = __BuildControl__control13()
            Dim parser As IParserAccessor = pnl
            parser.AddParsedSubObject(viewLink)
            Dim editLink As DataBoundLiteralControl = __BuildControl__control14()
            parser.AddParsedSubObject(editLink)
            Dim deleteLink As DataBoundLiteralControl = __BuildControl__control15()
            parser.AddParsedSubObject(deleteLink)
            ' The render delegate replaces default child rendering, so the three literals appear
            ' only where __Render__control12 places them.
            pnl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control12))
            Return pnl
        End Function

        ''' <summary>
        ''' Stitches the context menu: the view link and the start of the edit onclick, then the
        ''' flag, then the rest of the edit link, then an optional disabled attribute, then the
        ''' delete link; the child order from __BuildControl__control12 must match these indexes.
        ''' </summary>
        Private Sub __Render__control12(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            parameterContainer.Controls(0).RenderControl(__w)
            ' HtmlTextWriter.Write(Boolean) writes True or False, which is the text the following
            ' literal compares against.
            __w.Write(checkShortcutEdit)
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(If(Not checkShortcutEdit, "disabled='disabled'", ""))
            parameterContainer.Controls(2).RenderControl(__w)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim lbl As Label = __BuildControl__control10()
            parser.AddParsedSubObject(lbl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim extender As AjaxControlToolkit.DropDownExtender = __BuildControl__control11()
            parser.AddParsedSubObject(extender)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            ' The extender needs both its target label and this panel in the same container, so
            ' all three are added to the row together.
            Dim pnl As Panel = __BuildControl__control12()
            parser.AddParsedSubObject(pnl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control16(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = "head"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control17(ByVal __ctrl As TableItemStyle)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As TemplateField
            Dim field As TemplateField = New TemplateField()
            ' Each row of the name column gets a label, its drop-down extender and its
            ' context-menu panel from __BuildControl__control9.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9), Nothing)
            field.HeaderText = "快捷方式名称"
            __BuildControl__control16(field.HeaderStyle)
            __BuildControl__control17(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control19(ByVal __ctrl As TableItemStyle)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control20(ByVal __ctrl As TableItemStyle)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As BoundField
            Dim field As BoundField = New BoundField()
            ' A bound field shows the named property of each row's data item; BoundField
            ' HTML-encodes the value by default.
            field.DataField = "NavigateUrl"
            ' The head class is set directly here, so the empty style builder called next leaves
            ' it unchanged.
            field.HeaderStyle.CssClass = "head"
            field.HeaderText = "链接地址"
            __BuildControl__control19(field.HeaderStyle)
            __BuildControl__control20(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control22(ByVal __ctrl As TableItemStyle)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control23(ByVal __ctrl As TableItemStyle)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "Target"
            field.HeaderStyle.CssClass = "head"
            field.HeaderText = "链接目标"
            __BuildControl__control22(field.HeaderStyle)
            __BuildControl__control23(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control25(ByVal __ctrl As TableItemStyle)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control26(ByVal __ctrl As TableItemStyle)
            ' The order column's cells are 30 pixels wide and centred, matching the selection
            ' column.
            __ctrl.Width = New Unit(30.0R, UnitType.Pixel)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As BoundField
            Dim field As BoundField = New BoundField()
            field.DataField = "ShowOrder"
            field.HeaderStyle.CssClass = "head"
            field.HeaderText = "顺序"
            __BuildControl__control25(field.HeaderStyle)
            __BuildControl__control26(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As DataBoundLiteralControl
            Dim literal As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, "' == 'True')window.location.href='updateshortcut.aspx?shortcutId=")
            literal.SetStaticString(1, "&updateType=admin&returnUrl=adminshortcutlist.aspx'"" ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control29
            Return literal
        End Function

        Public Sub __DataBind__control29(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As IDataItemContainer = CType(literal.BindingContainer, IDataItemContainer)
            literal.SetDataBoundString(0, System.Convert.ToString(MyBase.Eval("ShortcutId"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As LinkButton
            Dim btn As LinkButton = New LinkButton()
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnDel"
            ' Clicking raises the grid's RowCommand with CommandName DelItem, handled by
            ' ShortcutGrid_RowCommand, since the button has no Click handler of its own.
            btn.CommandName = "DelItem"
            ' The postback happens only if the user accepts the confirm dialog.
            btn.OnClientClick = "return window.confirm('您确定要删除所选中的快捷方式吗？')"
            Dim parser As IParserAccessor = btn
            parser.AddParsedSubObject(New LiteralControl("删除"))
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control28(ByVal __ctrl As Control)
            ' The literal and the delete button become children 0 and 1, the positions
            ' __Render__control28 renders.
            Dim editLink As DataBoundLiteralControl = __BuildControl__control29()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(editLink)
            Dim deleteButton As LinkButton = __BuildControl__control30()
            parser.AddParsedSubObject(deleteButton)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control28))
        End Sub

        ''' <summary>
        ''' Writes the operations cell: an edit anchor whose onclick starts here, the flag, the
        ''' bound literal that ends the onclick with this row's ShortcutId, an optional disabled
        ''' attribute, the closing &gt; and text, then the delete button.
        ''' </summary>
        Private Sub __Render__control28(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            __w.Write(vbCrLf & "                    <a href=""#"" onclick=""if('")
            ' Example: with checkShortcutEdit False and ShortcutId 7, the output reads if('False'
            ' == 'True')window.location.href='updateshortcut.aspx?shortcutId=7&...'
            ' disabled='disabled'>, so the link does not navigate.
            __w.Write(checkShortcutEdit)
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(If(Not checkShortcutEdit, "disabled='disabled'", ""))
            __w.Write(">" & vbCrLf & "                        修改</a>" & vbCrLf & "                    ")
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf & "                ")
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control31(ByVal __ctrl As TableItemStyle)
            ' An empty CssClass adds no class attribute to these cells; at 60 pixels the cell is
            ' wider than the selection column.
            __ctrl.CssClass = ""
            __ctrl.Width = New Unit(60.0R, UnitType.Pixel)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control32(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.CssClass = "head"
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As TemplateField
            Dim field As TemplateField = New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control28), Nothing)
            field.HeaderText = "操作"
            __BuildControl__control31(field.ItemStyle)
            __BuildControl__control32(field.HeaderStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As DataControlFieldCollection)
            ' The columns are added in the order select, name, URL, target, order, operations, and
            ' each row's cells follow this order.
            Dim selectField As TemplateField = __BuildControl__control3()
            __ctrl.Add(selectField)
            Dim nameField As TemplateField = __BuildControl__control8()
            __ctrl.Add(nameField)
            Dim urlField As BoundField = __BuildControl__control18()
            __ctrl.Add(urlField)
            Dim targetField As BoundField = __BuildControl__control21()
            __ctrl.Add(targetField)
            Dim orderField As BoundField = __BuildControl__control24()
            __ctrl.Add(orderField)
            Dim operationField As TemplateField = __BuildControl__control27()
            __ctrl.Add(operationField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlShortcutGrid() As GridView
            Dim grid As GridView = New GridView()
            ' Assigns the base class's ShortcutGrid field; the render methods read its ClientID to
            ' point the inline scripts at this table.
            ShortcutGrid = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "ShortcutGrid"
            ' Only the columns added below are shown; the data item's properties are not turned
            ' into columns.
            grid.AutoGenerateColumns = False
            Dim keyNames(0) As String
            keyNames(0) = "ShortcutId"
            ' The grid keeps each row's ShortcutId in DataKeys across postbacks, so row handlers
            ' can get the key from the row index.
            grid.DataKeyNames = keyNames
            grid.CssClass = "tab"
            grid.Width = New Unit(100.0R, UnitType.Percentage)
            __BuildControl__control2(grid.Columns)
            ' Row events go to base class handlers; RowCreated fires for every row on each
            ' request, while RowDataBound fires only when the grid is data bound.
            RemoveHandler grid.RowDataBound, AddressOf MyBase.menuOperation_RowDataBound
            AddHandler grid.RowDataBound, AddressOf MyBase.menuOperation_RowDataBound
            RemoveHandler grid.RowCommand, AddressOf MyBase.ShortcutGrid_RowCommand
            AddHandler grid.RowCommand, AddressOf MyBase.ShortcutGrid_RowCommand
            RemoveHandler grid.RowCreated, AddressOf MyBase.ShortcutGrid_RowCreated
            AddHandler grid.RowCreated, AddressOf MyBase.ShortcutGrid_RowCreated
            Return grid
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlshowMsg() As Label
            Dim lbl As Label = New Label()
            showMsg = lbl
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "showMsg"
            ' Shows messages from the base class in red; the text stays empty unless code sets it.
            lbl.ForeColor = System.Drawing.Color.Red
            Return lbl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent4(ByVal __ctrl As Control)
            ' The grid must be child 0 and the message label child 1 for __RenderContent4.
            Dim grid As GridView = __BuildControlShortcutGrid()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(grid)
            Dim lbl As Label = __BuildControlshowMsg()
            parser.AddParsedSubObject(lbl)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent4))
        End Sub

        Private Sub __RenderContent4(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            __w.Write(vbCrLf & "    ")
            parameterContainer.Controls(0).RenderControl(__w)
            ' Starts the checkFan script and leaves the getElementById call open for the grid's
            ' ClientID written next.
            __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "        function checkFan()" & vbCrLf & "    {" & vbCrLf & "        var table = document.getElementById(""")
            __w.Write(ShortcutGrid.ClientID)
            ' The resource span written after the first ClientID leads into a second insertion of
            ' the same ClientID, so the script refers to the grid twice.
            MyBase.WriteUTF8ResourceString(__w, 361068, 270, True)
            __w.Write(ShortcutGrid.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 361338, 613, False)
            ' The message label renders after the script, at the end of the content list region.
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent5(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The pages region receives only a line break.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_menu_adminshortcutlist_aspx)
            ' Resolved relative to ~/admin/Menu/, this gives ~/admin/list.master, the second path
            ' tracked in the constructor.
            __ctrl.MasterPageFile = "../list.master"
            __ctrl.Title = "后台快捷方式菜单管理(全局)"
            ' InitializeCulture runs here, before any content template is registered or
            ' instantiated.
            Me.InitializeCulture()
            ' Each key must equal a ContentPlaceHolder ID in the master page; the names, including
            ' seahchbox, are matched literally.
            MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("seahchbox", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            MyBase.AddContentTemplate("menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent3)))
            MyBase.AddContentTemplate("contentlist", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent4)))
            MyBase.AddContentTemplate("pages", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent5)))
            Dim parser As IParserAccessor = __ctrl
            ' These line-break literals lie between content blocks; the visible output comes from
            ' the master page and the templates registered above.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Base initialization runs first, and the resource pointer is installed before the
            ' tree is built, because every render delegate created there reads from that resource.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            ' Adds the shared dependency list that the first constructor built once.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed value that the page framework uses to identify this page type when
            ' checking view state, so it must match between the request that renders and the one
            ' that posts back.
            Return -378372863
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Delegates directly to the base class, which runs the full page lifecycle.
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
