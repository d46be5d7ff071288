' Builds an admin page that lists user shortcut menu entries in a grid on top of a master page
' layout, with a search box, add and delete links and a per-row context menu. FrameworkInitialize
' first points the base page at the shared string resource, then __BuildControlTree registers five
' content templates keyed by the master's placeholder names. Each template builder creates its
' controls, wires their events to handlers in the base class, and sometimes sets a render delegate
' that writes literal HTML and script around the children. Render delegates pick children by their
' position in the container's Controls collection, so the order of AddParsedSubObject calls and
' the Controls(n) indices must stay in step. Shared fields hold the string resource and file
' dependencies, which the first constructed instance loads for all later ones.
Imports Tordevik.Web
Imports System.Collections.Generic
Imports System.Web
Imports System.Web.Security
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
''' <summary>
''' IRequiresSessionState makes ASP.NET give this handler read/write session state. IHttpHandler
''' lets the class serve requests directly through ProcessRequest.
''' </summary>
Public Class admin_menu_usershortcutlist_aspx
    Inherits Tordevik.Web.Manage.Module.usershortcutlist
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by every instance. Once set, the constructor stops reloading the string resource and
    ''' dependency list.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Holds the page's string resource. FrameworkInitialize passes it to the base page so
    ''' WriteUTF8ResourceString can copy slices of it into the output.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' The wrapped dependency list that FrameworkInitialize attaches on each request.
    ''' </summary>
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' Sets the virtual path on every instance. Shared data is loaded only while __initialized is
    ''' still False, so later instances reuse what the first one read.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Menu/usershortcutlist.aspx"
        If Not admin_menu_usershortcutlist_aspx.__initialized Then
            admin_menu_usershortcutlist_aspx.__stringResource = MyBase.ReadStringResource()
            ' The page, both master pages and the footer user control are recorded as build
            ' dependencies. A change to any of them makes ASP.NET treat this page as out of date.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Menu/usershortcutlist.aspx"
            dependencies(1) = "~/admin/list.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            admin_menu_usershortcutlist_aspx.__fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            admin_menu_usershortcutlist_aspx.__initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Typed view of the request's profile. CType throws InvalidCastException if Context.Profile
    ''' holds some other profile type, and a Nothing profile comes back as Nothing.
    ''' </summary>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' The HttpApplication object handling the current request.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    ''' <summary>
    ''' Fills the "navigator" placeholder with a static breadcrumb text and no controls.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        首页 &gt; " & vbCrLf & "        前台快捷方式菜单管理" & vbCrLf))
    End Sub

    ''' <summary>
    ''' Creates the search text box. Storing it in txtSearch lets base-class handlers such as
    ''' btnSearch_Click read what was typed.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSearch() As TextBox
        Dim ctrl As New TextBox()
        txtSearch = ctrl
        ctrl.TemplateControl = Me
        ' Applies any skin from the page theme before the ID and other properties are set.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtSearch"
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the search button and binds its Click event to the base handler btnSearch_Click.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSearch() As Button
        Dim ctrl As New Button()
        btnSearch = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSearch"
        ctrl.Text = "搜 索"
        ' Removing the handler before adding it keeps btnSearch_Click from being attached twice to
        ' the same button.
        RemoveHandler ctrl.Click, AddressOf MyBase.btnSearch_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnSearch_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the "seahchbox" placeholder. The text box is added first and the button second, which
    ''' is the order __RenderContent2 relies on through Controls(0) and Controls(1).
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim searchBox As TextBox = __BuildControltxtSearch()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(searchBox)
        Dim searchButton As Button = __BuildControlbtnSearch()
        parser.AddParsedSubObject(searchButton)
        ' With a render delegate set, the container no longer renders its children by default.
        ' __RenderContent2 decides where each child is written.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent2))
    End Sub

    Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        ' The script text ends with an opening jQuery id selector, so the grid's id written next
        ' completes it.
        __w.Write(vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "//<![CDATA[" & vbCrLf & " $(document).ready(function() {" & vbCrLf & "$(""#")
        ' ClientID is used rather than the plain "ShortcutGrid" because the master page and
        ' content containers prefix the rendered id. A hard-coded id would match no element.
        __w.Write(ShortcutGrid.ClientID)
        ' Writes a slice of the string resource loaded in the constructor, given by offset and
        ' length. The pairs here and the two in __RenderContent4 must stay in step with that
        ' resource.
        MyBase.WriteUTF8ResourceString(__w, 357416, 381, False)
        ' Child 0 is txtSearch and child 1 is btnSearch, placed between the resource text and the
        ' closing div tags.
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "        ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf)
    End Sub

    ''' <summary>
    ''' Creates the "add shortcut" link, which posts back to the base handler btnAdd_Click. The
    ''' assignment to btnAdd exposes it to base-class code.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnAdd() As LinkButton
        Dim ctrl As New LinkButton()
        btnAdd = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnAdd"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("新增快捷方式"))
        RemoveHandler ctrl.Click, AddressOf MyBase.btnAdd_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnAdd_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Creates the delete link for the rows that are checked. Its server-side click goes to
    ''' btnUnLock_Click.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnUnLock() As LinkButton
        Dim ctrl As New LinkButton()
        btnUnLock = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnUnLock"
        ' A false result from the client function getCheckNum cancels the postback, so
        ' btnUnLock_Click runs only when that script allows it.
        ctrl.OnClientClick = "return getCheckNum()"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("删除快捷方式"))
        RemoveHandler ctrl.Click, AddressOf MyBase.btnUnLock_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnUnLock_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the "menu" placeholder: a client-side select-all checkbox, then the add and delete
    ''' links separated by literal text.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent3(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The checkAll box runs checkFan in the browser. checkFan is defined in the script that
        ' __RenderContent4 writes after the grid.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""checkAll"">全选</label>" & vbCrLf & " ┊ "))
        Dim addButton As LinkButton = __BuildControlbtnAdd()
        parser.AddParsedSubObject(addButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    ┊ "))
        Dim unLockButton As LinkButton = __BuildControlbtnUnLock()
        parser.AddParsedSubObject(unLockButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    ''' <summary>
    ''' Builds the row checkbox for the selection column. Every row gets the ID "CheckBox1", and
    ''' each GridViewRow is a naming container, so the rendered client ids still differ from row to
    ''' row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As CheckBox
        Dim ctrl As New CheckBox()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "CheckBox1"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim checkBox As CheckBox = __BuildControl__control5()
        parser.AddParsedSubObject(checkBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    ''' <summary>
    ''' Item style for the selection column: a centered cell, 30 pixels wide.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.Width = New Unit(30.0, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.CssClass = "head"
    End Sub

    ''' <summary>
    ''' The selection column. The ItemTemplate calls __BuildControl__control4 once per data row to
    ''' create that row's checkbox.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control4), Nothing)
        field.HeaderText = "选择"
        __BuildControl__control6(field.ItemStyle)
        __BuildControl__control7(field.HeaderStyle)
        Return field
    End Function

    ''' <summary>
    ''' Label showing the shortcut name. Its ID "labOperationName" is what the drop-down extender in
    ''' the same template targets.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As Label
        Dim ctrl As New Label()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "labOperationName"
        ctrl.CssClass = "ContextMenuLabel"
        ' Sets the style through the attribute accessor so the inline CSS is rendered exactly as
        ' written.
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: block;")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control10
        Return ctrl
    End Function

    ''' <summary>
    ''' Runs when the grid binds each row.
    ''' </summary>
    Public Sub __DataBinding__control10(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        ' Eval reads ShortcutName from the current row's data item. It works only during data
        ' binding, when there is a current data item. A Nothing or DBNull value becomes an empty
        ' string.
        target.Text = Convert.ToString(MyBase.Eval("ShortcutName"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Attaches the toolkit's drop-down behaviour. The target label and the drop panel are both
    ''' built in this same item template, so each row's label opens its own row's panel.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As Global.AjaxControlToolkit.DropDownExtender
        Dim ctrl As New Global.AjaxControlToolkit.DropDownExtender()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "DDE"
        ctrl.TargetControlID = "labOperationName"
        ctrl.DropDownControlID = "DropPanel"
        Return ctrl
    End Function

    ''' <summary>
    ''' Data-bound literal holding two static strings and one bound value. They render as static 0,
    ''' then the bound ShortcutId, then static 1. For id 7 the output begins with a view link to
    ''' shortcutinfo.aspx?shortcutId=7&amp;returnUrl=usershortcutlist.aspx.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, vbCrLf & "                        <a href=""shortcutinfo.aspx?shortcutId=")
        ' This text ends with an unfinished onclick="if(' for the edit link. __Render__control12
        ' writes checkShortcutEdit next, and control14 continues the same expression.
        ctrl.SetStaticString(1, "&returnUrl=usershortcutlist.aspx"" class=""ContextMenuItem"">" & vbCrLf & "                            查看</a>" & vbCrLf & "                          <a href=""#"" onclick=""if('")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control13
        Return ctrl
    End Function

    ''' <summary>
    ''' Puts the row's ShortcutId into the single bound slot of the view link.
    ''' </summary>
    Public Sub __DataBind__control13(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.SetDataBoundString(0, Convert.ToString(MyBase.Eval("ShortcutId"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Continues the edit link's onclick after the Boolean written by the render method, then fills
    ''' in the ShortcutId of the update URL.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, "' == 'True')window.location.href='updateshortcut.aspx?shortcutId=")
        ctrl.SetStaticString(1, "&updateType=user&returnUrl=usershortcutlist.aspx'"" class=""ContextMenuItem"" ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control14
        Return ctrl
    End Function

    Public Sub __DataBind__control14(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.SetDataBoundString(0, Convert.ToString(MyBase.Eval("ShortcutId"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Continues the delete link's onclick. It asks for confirmation, then navigates to menu.aspx
    ''' with the row's ShortcutId as menuIdList.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, "' == 'True'){if(confirm('确定要删除所选中的快捷方式吗？')){window.location.href='menu.aspx?type=deleteshortcut&menuIdList=")
        ctrl.SetStaticString(1, "&returnUrl=usershortcutlist.aspx';}}"" href=""#"" class=""ContextMenuItem"" ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control15
        Return ctrl
    End Function

    Public Sub __DataBind__control15(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.SetDataBoundString(0, Convert.ToString(MyBase.Eval("ShortcutId"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Context menu panel holding the view, edit and delete literals at child positions 0, 1 and 2.
    ''' The style keeps it hidden until the extender shows it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As Panel
        Dim ctrl As New Panel()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "DropPanel"
        ctrl.CssClass = "ContextMenuPanel"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;" & vbCrLf & "                        text-align: left; visibility: hidden;")
        Dim viewLiteral As DataBoundLiteralControl = __BuildControl__control13()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(viewLiteral)
        Dim editLiteral As DataBoundLiteralControl = __BuildControl__control14()
        parser.AddParsedSubObject(editLiteral)
        Dim deleteLiteral As DataBoundLiteralControl = __BuildControl__control15()
        parser.AddParsedSubObject(deleteLiteral)
        ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control12))
        Return ctrl
    End Function

    ''' <summary>
    ''' Writes the three literals with Boolean values and optional attributes in between, building
    ''' the edit and delete anchors.
    ''' </summary>
    Private Sub __Render__control12(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        parameterContainer.Controls(0).RenderControl(__w)
        ' HtmlTextWriter writes a Boolean as "True" or "False". If checkShortcutEdit is True the
        ' script becomes if('True' == 'True') and the browser navigates. If it is False, the
        ' comparison fails and nothing happens.
        __w.Write(checkShortcutEdit)
        parameterContainer.Controls(1).RenderControl(__w)
        ' When edit is not allowed, a disabled attribute is added to the anchor. It is written
        ' before the closing ">" that the next Write supplies.
        __w.Write(If(Not checkShortcutEdit, "disabled='disabled'", ""))
        __w.Write(">修改</a>" & vbCrLf & "                             <a onclick=""if('")
        ' The same True/False test guards the delete link, using checkShortcutDel together with
        ' the text of control15.
        __w.Write(checkShortcutDel)
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(If(Not checkShortcutDel, "disabled='disabled'", ""))
        __w.Write(">" & vbCrLf & "                    删除</a> " & vbCrLf & "                            ")
    End Sub

    ''' <summary>
    ''' The name column's item template: the label, then the extender pointing at it, then the panel
    ''' the extender opens.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim nameLabel As Label = __BuildControl__control10()
        parser.AddParsedSubObject(nameLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim dropDown As Global.AjaxControlToolkit.DropDownExtender = __BuildControl__control11()
        parser.AddParsedSubObject(dropDown)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim dropPanel As Panel = __BuildControl__control12()
        parser.AddParsedSubObject(dropPanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.CssClass = "head"
    End Sub

    ''' <summary>
    ''' The shortcut-name column. Cells are left-aligned and the header is centered with the "head"
    ''' class.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9), Nothing)
        field.HeaderText = "快捷方式名称"
        __BuildControl__control16(field.ItemStyle)
        __BuildControl__control17(field.HeaderStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control19(ByVal __ctrl As TableItemStyle)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control20(ByVal __ctrl As TableItemStyle)
    End Sub

    ''' <summary>
    ''' Plain bound column showing the NavigateUrl field as text. The header CSS class is set here
    ''' directly, and the two style methods called below leave both styles unchanged.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As BoundField
        Dim field As New BoundField()
        field.DataField = "NavigateUrl"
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
        Dim field As New BoundField()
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
        __ctrl.Width = New Unit(40.0, UnitType.Pixel)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
    End Sub

    ''' <summary>
    ''' Bound column for ShowOrder. Its item style makes a centered cell 40 pixels wide.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As BoundField
        Dim field As New BoundField()
        field.DataField = "ShowOrder"
        field.HeaderStyle.CssClass = "head"
        field.HeaderText = "顺序"
        __BuildControl__control25(field.HeaderStyle)
        __BuildControl__control26(field.ItemStyle)
        Return field
    End Function

    ''' <summary>
    ''' Same pattern as control14, but for the edit link in the operation column, which has no CSS
    ''' class. Static 0, the bound ShortcutId and static 1 complete the onclick after
    ''' checkShortcutEdit.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, "' == 'True')window.location.href='updateshortcut.aspx?shortcutId=")
        ctrl.SetStaticString(1, "&updateType=user&returnUrl=usershortcutlist.aspx'"" ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control29
        Return ctrl
    End Function

    Public Sub __DataBind__control29(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.SetDataBoundString(0, Convert.ToString(MyBase.Eval("ShortcutId"), CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Per-row delete button. Because CommandName is "DelItem", clicking it raises the grid's
    ''' RowCommand event, which is handled by ShortcutGrid_RowCommand.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As LinkButton
        Dim ctrl As New LinkButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnDel"
        ctrl.CommandName = "DelItem"
        ' If the user cancels the confirm dialog, the client script returns false and the postback
        ' is cancelled.
        ctrl.OnClientClick = "return window.confirm('您确定要删除所选中的快捷方式吗？')"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("删除"))
        Return ctrl
    End Function

    ''' <summary>
    ''' Operation column template. The edit literal is child 0 and the delete button is child 1, the
    ''' order __Render__control28 expects.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control28(ByVal __ctrl As Control)
        Dim editLiteral As DataBoundLiteralControl = __BuildControl__control29()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(editLiteral)
        Dim deleteButton As LinkButton = __BuildControl__control30()
        parser.AddParsedSubObject(deleteButton)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control28))
    End Sub

    ''' <summary>
    ''' Builds the edit anchor around child 0, then renders the delete button.
    ''' </summary>
    Private Sub __Render__control28(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "                    <a href=""#"" onclick=""if('")
        ' As in the context menu, True or False is written into if('...' == 'True'), so the edit
        ' link navigates only when checkShortcutEdit is True.
        __w.Write(checkShortcutEdit)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(If(Not checkShortcutEdit, "disabled='disabled'", ""))
        __w.Write(">修改</a>" & vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                ")
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control31(ByVal __ctrl As TableItemStyle)
        __ctrl.Width = New Unit(60.0, UnitType.Pixel)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control32(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.CssClass = "head"
    End Sub

    ''' <summary>
    ''' The "operation" column. Cells are centered and 60 pixels wide.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control28), Nothing)
        field.HeaderText = "操作"
        __BuildControl__control31(field.ItemStyle)
        __BuildControl__control32(field.HeaderStyle)
        Return field
    End Function

    ''' <summary>
    ''' Adds the columns in display order: selection, name, URL, target, order, operation. Cell 0 of
    ''' each data row therefore holds the row checkbox.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As DataControlFieldCollection)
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

    ''' <summary>
    ''' Creates the grid and stores it in ShortcutGrid for base-class code and for the ClientID
    ''' lookups in the render methods.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlShortcutGrid() As GridView
        Dim ctrl As New GridView()
        ShortcutGrid = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ShortcutGrid"
        ' With auto-generation off, only the six columns defined here appear, and no extra column
        ' is added for each data field.
        ctrl.AutoGenerateColumns = False
        Dim keyNames(0) As String
        keyNames(0) = "ShortcutId"
        ' ShortcutId is kept as each row's data key, so handlers can read the id through DataKeys
        ' by row index.
        ctrl.DataKeyNames = keyNames
        ctrl.CssClass = "tab"
        ctrl.Width = New Unit(100.0, UnitType.Percentage)
        __BuildControl__control2(ctrl.Columns)
        ' Row events go to base handlers: RowDataBound for each bound row, RowCommand for commands
        ' such as DelItem, and RowCreated for every row as it is created.
        RemoveHandler ctrl.RowDataBound, AddressOf MyBase.menuOperation_RowDataBound
        AddHandler ctrl.RowDataBound, AddressOf MyBase.menuOperation_RowDataBound
        RemoveHandler ctrl.RowCommand, AddressOf MyBase.ShortcutGrid_RowCommand
        AddHandler ctrl.RowCommand, AddressOf MyBase.ShortcutGrid_RowCommand
        RemoveHandler ctrl.RowCreated, AddressOf MyBase.ShortcutGrid_RowCreated
        AddHandler ctrl.RowCreated, AddressOf MyBase.ShortcutGrid_RowCreated
        Return ctrl
    End Function

    ''' <summary>
    ''' Red label where base-class code can show messages. It is rendered after the grid.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlshowMsg() As Label
        Dim ctrl As New Label()
        showMsg = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "showMsg"
        ctrl.ForeColor = System.Drawing.Color.Red
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills the "contentlist" placeholder. The grid is child 0 and the message label is child 1.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent4(ByVal __ctrl As Control)
        Dim grid As GridView = __BuildControlShortcutGrid()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(grid)
        Dim messageLabel As Label = __BuildControlshowMsg()
        parser.AddParsedSubObject(messageLabel)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent4))
    End Sub

    ''' <summary>
    ''' Writes the grid, then the checkFan script built from literal text, resource slices and the
    ''' grid's client id, then the message label.
    ''' </summary>
    Private Sub __RenderContent4(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf)
        parameterContainer.Controls(0).RenderControl(__w)
        ' checkFan looks up the grid table by the id written next, which again must be the
        ' ClientID.
        __w.Write(vbCrLf & "        <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "    function checkFan()" & vbCrLf & "    {" & vbCrLf & "        var table = document.getElementById(""")
        __w.Write(ShortcutGrid.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 357797, 293, True)
        ' The grid id is written a second time between the two resource slices, so the script
        ' refers to the same rendered table in both places.
        __w.Write(ShortcutGrid.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 358090, 611, False)
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf)
    End Sub

    ''' <summary>
    ''' The "pages" placeholder receives only a line break.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent5(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    ''' <summary>
    ''' Sets the master page and title, runs culture setup, then registers each content template
    ''' under its placeholder name. These names must match ContentPlaceHolder IDs in list.master,
    ''' spelling included.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_menu_usershortcutlist_aspx)
        ' The path is relative to this page's folder, so it resolves to the list.master listed
        ' among the dependencies.
        __ctrl.MasterPageFile = "../list.master"
        __ctrl.Title = "前台快捷方式菜单管理(全局)"
        Me.InitializeCulture()
        ' The templates are only registered here. Their build methods run later, when the master
        ' page instantiates them into its placeholders.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("seahchbox", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        MyBase.AddContentTemplate("menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent3)))
        MyBase.AddContentTemplate("contentlist", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent4)))
        MyBase.AddContentTemplate("pages", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent5)))
        Dim parser As IParserAccessor = __ctrl
        ' Only whitespace literals sit at the page's top level. All visible markup arrives through
        ' the content templates.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    ''' <summary>
    ''' Order matters. The string resource pointer must be set before any render method calls
    ''' WriteUTF8ResourceString. The control tree is built after the base initialization, and the
    ''' dependencies are added last.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Passes the shared resource with an offset of 0, so the offsets used in the render
        ' methods count from its start.
        MyBase.SetStringResourcePointer(admin_menu_usershortcutlist_aspx.__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(admin_menu_usershortcutlist_aspx.__fileDependencies)
    End Sub

    ''' <summary>
    ''' Returns a fixed number. The framework uses it as an identity for this page type, including
    ''' in view state checks, so it has to stay the same across requests.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 447694965
    End Function

    ''' <summary>
    ''' Handles the request through the normal page life cycle in the base class.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
