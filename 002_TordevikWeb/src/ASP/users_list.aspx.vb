' Builds the member-list admin page from code and ties its controls to the inherited page class
' that handles their events. The constructor records the page's virtual path. On the first
' construction in the application domain, it also loads a string resource and a wrapped list of
' file dependencies into shared fields. FrameworkInitialize then points the page at that resource,
' sets the master page and registers five content templates keyed by placeholder name. Each
' template's builder methods create controls, store the key ones in inherited fields such as
' groupList, txtKey, userList and userPage, and attach base-class handlers. Row links inside the
' grid carry command names that reach the base RowCommand handler. The grid's placeholder uses a
' custom render method that writes the grid and then the select-all script that needs the grid's
' ClientID.
Imports Tordevik.Web
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace Global.ASP
''' <summary>
''' Page for the member list. It wires the search box, the bulk action links, the user grid with a
''' context menu in each row, and the pager to handlers inherited from
''' Tordevik.Web.Manage.Users.list. IRequiresSessionState gives every request to this page read-write
''' session access.
''' </summary>
Public Class admin_users_list_aspx
    Inherits Global.Tordevik.Web.Manage.Users.list
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Set once the two shared fields below are filled, so later page instances skip reading the
    ''' resource and wrapping the dependency paths again.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds what ReadStringResource returned. FrameworkInitialize hands it to
    ''' SetStringResourcePointer so that resource-based literals can take their text from it.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped form of the four virtual paths built in the constructor. It is added to every page
    ''' instance in FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' Runs for every request instance. Only the block guarded by __initialized does the one-time
    ''' shared setup.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        ' Set on each instance before any other setup, so path-relative work later in the page
        ' lifecycle resolves against ~/admin/Users.
        MyBase.AppRelativeVirtualPath = "~/admin/Users/list.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' VB array bounds are inclusive, so an upper bound of 3 gives the four slots filled
            ' below.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Users/list.aspx"
            dependencies(1) = "~/admin/list.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' The page, its master list.master, that master's main.Master and the foot.ascx
            ' control are the files this page depends on.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Shadows the inherited Profile with a typed view. CType on an incompatible reference type
    ''' throws InvalidCastException instead of returning Nothing.
    ''' </summary>
    Protected Shadows ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Shadows the base member and returns the HttpApplication that is serving the current request
    ''' context.
    ''' </summary>
    Protected Shadows ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    ''' <summary>
    ''' Content for the "navigator" placeholder, as registered in __BuildControlTree: a static
    ''' breadcrumb with no server controls.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        <a href=""#"">首页</a> &gt; 用户管理</div>" & vbCrLf))
    End Sub

    ''' <summary>
    ''' Creates the group drop-down with no items. Any options must be added to groupList after this
    ''' method runs.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlgroupList() As DropDownList
        Dim list As New DropDownList()
        ' Stored in the inherited field before configuration, so base-class handlers reach this
        ' same instance.
        groupList = list
        list.TemplateControl = Me
        ' The stylesheet skin is applied before the explicit properties are set, so the Width and
        ' ID below override whatever the skin supplies.
        list.ApplyStyleSheetSkin(Me)
        list.ID = "groupList"
        list.Width = New Unit(100.0, UnitType.Pixel)
        Return list
    End Function

    ''' <summary>
    ''' The value strings are "0", "1" and "2", in the order the items are added by
    ''' __BuildControl__control2. SelectedValue on useDetail returns one of these.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "用户名"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "真实姓名"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As ListItem
        Dim item As New ListItem()
        item.Value = "2"
        item.Text = "Email"
        Return item
    End Function

    ''' <summary>
    ''' Items are added in this order, so with no explicit selection the DropDownList renders the
    ''' first item, value "0", as selected.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
        Dim userNameItem As ListItem = __BuildControl__control3()
        __ctrl.Add(userNameItem)
        Dim realNameItem As ListItem = __BuildControl__control4()
        __ctrl.Add(realNameItem)
        Dim emailItem As ListItem = __BuildControl__control5()
        __ctrl.Add(emailItem)
    End Sub

    ''' <summary>
    ''' Builds the search-field selector and fills its Items with the three fixed entries before
    ''' returning it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluseDetail() As DropDownList
        Dim list As New DropDownList()
        useDetail = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "useDetail"
        list.Width = New Unit(100.0, UnitType.Pixel)
        __BuildControl__control2(list.Items)
        Return list
    End Function

    ''' <summary>
    ''' Search keyword box stored in the inherited txtKey field. It has no handler of its own; its
    ''' text is available to whatever runs on the search postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtKey() As TextBox
        Dim box As New TextBox()
        txtKey = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtKey"
        Return box
    End Function

    ''' <summary>
    ''' The search button posts back and raises Click, which is routed to the inherited
    ''' btnSearch_Click.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSearch() As Button
        Dim button As New Button()
        btnSearch = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnSearch"
        button.Text = "查询"
        ' Removing before adding keeps exactly one subscription to the base handler. RemoveHandler
        ' on a delegate that is not attached does nothing.
        RemoveHandler button.Click, AddressOf MyBase.btnSearch_Click
        AddHandler button.Click, AddressOf MyBase.btnSearch_Click
        Return button
    End Function

    ''' <summary>
    ''' Content for the "seahchbox" placeholder. It lays out, in order: resource text, group list,
    ''' field selector, keyword box and search button.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' Text comes from the page's string resource by offset and length. It can be read only
        ' after SetStringResourcePointer has run in FrameworkInitialize.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(541102, 441, True))
        Dim groupDropDown As DropDownList = __BuildControlgroupList()
        parser.AddParsedSubObject(groupDropDown)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            &nbsp;" & vbCrLf & "            "))
        Dim detailDropDown As DropDownList = __BuildControluseDetail()
        parser.AddParsedSubObject(detailDropDown)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            &nbsp;" & vbCrLf & "            "))
        Dim keyBox As TextBox = __BuildControltxtKey()
        parser.AddParsedSubObject(keyBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim searchButton As Button = __BuildControlbtnSearch()
        parser.AddParsedSubObject(searchButton)
        ' None of this method's literals opens these two div tags, so the matching opening tags
        ' have to come from markup emitted before them, such as the resource text.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    ''' <summary>
    ''' Plain HTML anchor to adduser.aspx. It has no server event, so following it leaves this page
    ''' without a postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnCreateUser() As HtmlAnchor
        Dim anchor As New HtmlAnchor()
        btnCreateUser = anchor
        anchor.TemplateControl = Me
        anchor.ID = "btnCreateUser"
        anchor.HRef = "adduser.aspx"
        Dim parser As IParserAccessor = anchor
        parser.AddParsedSubObject(New LiteralControl("添加用户"))
        Return anchor
    End Function

    ''' <summary>
    ''' The batch group link posts back without a client confirm, unlike the delete, lock, unlock
    ''' and activate links below.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllinkBatch() As LinkButton
        Dim link As New LinkButton()
        linkBatch = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "linkBatch"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("批量设置用户组"))
        ' Same remove-then-add pattern as the search button: exactly one Click subscription to the
        ' base linkBatch_Click.
        RemoveHandler link.Click, AddressOf MyBase.linkBatch_Click
        AddHandler link.Click, AddressOf MyBase.linkBatch_Click
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnDelete() As LinkButton
        Dim link As New LinkButton()
        btnDelete = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "btnDelete"
        ' If the user cancels, confirm returns false and the script returns false. That stops the
        ' postback, so btnDelete_Click does not run.
        link.OnClientClick = "return confirm('确定要删除用户吗')"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("删除用户"))
        RemoveHandler link.Click, AddressOf MyBase.btnDelete_Click
        AddHandler link.Click, AddressOf MyBase.btnDelete_Click
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnLock() As LinkButton
        Dim link As New LinkButton()
        btnLock = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "btnLock"
        ' Same cancel rule as delete: declining the confirm dialog keeps btnLock_Click from
        ' running.
        link.OnClientClick = "return confirm('确定要锁定用户吗')"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("锁定用户"))
        RemoveHandler link.Click, AddressOf MyBase.btnLock_Click
        AddHandler link.Click, AddressOf MyBase.btnLock_Click
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnUnLock() As LinkButton
        Dim link As New LinkButton()
        btnUnLock = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "btnUnLock"
        ' Declining the confirm dialog stops the postback, so btnUnLock_Click does not run.
        link.OnClientClick = "return confirm('确定要解锁用户吗')"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("解锁用户"))
        RemoveHandler link.Click, AddressOf MyBase.btnUnLock_Click
        AddHandler link.Click, AddressOf MyBase.btnUnLock_Click
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnActive() As LinkButton
        Dim link As New LinkButton()
        btnActive = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "btnActive"
        ' Declining the confirm dialog stops the postback, so btnActive_Click does not run.
        link.OnClientClick = "return confirm('确定要激活用户吗')"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("激活用户"))
        RemoveHandler link.Click, AddressOf MyBase.btnActive_Click
        AddHandler link.Click, AddressOf MyBase.btnActive_Click
        Return link
    End Function

    ''' <summary>
    ''' Content for the "menu" placeholder: a select-all box followed by the bulk action links,
    ''' separated by literal dividers.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent3(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The checkbox is plain HTML with no server state. Its onclick calls checkFan, which
        ' exists only in the script written by __RenderContent4, so both placeholders must render
        ' on the same page.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <input type=""checkbox"" id=""checkAll"" onclick=""checkFan(this);"" /><label for=""checkAll"">全选</label>┊"))
        Dim createAnchor As HtmlAnchor = __BuildControlbtnCreateUser()
        parser.AddParsedSubObject(createAnchor)
        parser.AddParsedSubObject(New LiteralControl("┊"))
        Dim batchLink As LinkButton = __BuildControllinkBatch()
        parser.AddParsedSubObject(batchLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    ┊"))
        Dim deleteLink As LinkButton = __BuildControlbtnDelete()
        parser.AddParsedSubObject(deleteLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    ┊"))
        Dim lockLink As LinkButton = __BuildControlbtnLock()
        parser.AddParsedSubObject(lockLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    ┊"))
        Dim unlockLink As LinkButton = __BuildControlbtnUnLock()
        parser.AddParsedSubObject(unlockLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    ┊"))
        Dim activeLink As LinkButton = __BuildControlbtnActive()
        parser.AddParsedSubObject(activeLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    ''' <summary>
    ''' The row selection box. Every row gets the same server ID, CheckBox1, which is allowed
    ''' because each grid row is its own naming container. It is not kept in a page field, so code
    ''' has to find it within a row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As CheckBox
        Dim box As New CheckBox()
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "CheckBox1"
        Return box
    End Function

    ''' <summary>
    ''' Template instantiation: this runs once per data row and fills that row's cell for the
    ''' selection column.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim box As CheckBox = __BuildControl__control9()
        parser.AddParsedSubObject(box)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.Width = New Unit(30.0, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.CssClass = "head"
    End Sub

    ''' <summary>
    ''' The selection column. The second argument of CompiledBindableTemplateBuilder is Nothing, so
    ''' the template offers no two-way value extraction.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control8), Nothing)
        field.HeaderText = "选择"
        __BuildControl__control10(field.ItemStyle)
        __BuildControl__control11(field.HeaderStyle)
        Return field
    End Function

    ''' <summary>
    ''' A per-row label that shows the user name and acts as the click target of the drop-down
    ''' extender built next.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As Label
        Dim label As New Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "LabelUserName"
        label.CssClass = "ContextMenuLabel"
        ' A plain AddHandler is enough here because the label was just created and has no earlier
        ' subscription.
        AddHandler label.DataBinding, AddressOf Me.__DataBinding__control14
        Return label
    End Function

    ''' <summary>
    ''' Runs during each row's DataBinding. Eval reads the current row's data item, so it is valid
    ''' only while that row is being bound.
    ''' </summary>
    Public Sub __DataBinding__control14(ByVal sender As Object, ByVal e As EventArgs)
        Dim label As Label = CType(sender, Label)
        Dim container As IDataItemContainer = CType(label.BindingContainer, IDataItemContainer)
        ' Convert.ToString returns an empty string for Nothing or DBNull, so a missing UserName
        ' shows as a blank label rather than throwing.
        label.Text = Convert.ToString(MyBase.Eval("UserName"), CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Pairs each row's LabelUserName with that row's DropPanel. Both IDs resolve within the same
    ''' row, so each row opens its own menu.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As AjaxControlToolkit.DropDownExtender
        Dim extender As New AjaxControlToolkit.DropDownExtender()
        extender.TemplateControl = Me
        extender.ApplyStyleSheetSkin(Me)
        extender.ID = "DDE"
        extender.TargetControlID = "LabelUserName"
        extender.DropDownControlID = "DropPanel"
        Return extender
    End Function

    ''' <summary>
    ''' Context-menu item. Its CommandName bubbles up through the row as the grid's RowCommand,
    ''' which is handled by the inherited roleList_RowCommand. No CommandArgument is set here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As LinkButton
        Dim link As New LinkButton()
        link.ApplyStyleSheetSkin(Me)
        link.ID = "linkView"
        link.CommandName = "ViewItem"
        ' Written through IAttributeAccessor, so the class attribute is rendered directly instead
        ' of going through the CssClass property.
        CType(link, IAttributeAccessor).SetAttribute("class", "ContextMenuItem")
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("查看"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As LinkButton
        Dim link As New LinkButton()
        link.ApplyStyleSheetSkin(Me)
        link.ID = "linkSetRole"
        link.CommandName = "SetRoleItem"
        CType(link, IAttributeAccessor).SetAttribute("class", "ContextMenuItem")
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("设置用户组"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As LinkButton
        Dim link As New LinkButton()
        link.ApplyStyleSheetSkin(Me)
        link.ID = "linkScore"
        link.CommandName = "ScoreItem"
        CType(link, IAttributeAccessor).SetAttribute("class", "ContextMenuItem")
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("积分历史"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As LinkButton
        Dim link As New LinkButton()
        link.ApplyStyleSheetSkin(Me)
        link.ID = "linkAddValue"
        link.CommandName = "AddValueItem"
        CType(link, IAttributeAccessor).SetAttribute("class", "ContextMenuItem")
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("点卡充值"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As LinkButton
        Dim link As New LinkButton()
        link.ApplyStyleSheetSkin(Me)
        link.ID = "linkAddScore"
        link.CommandName = "AddScoreItem"
        CType(link, IAttributeAccessor).SetAttribute("class", "ContextMenuItem")
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("增加积分"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As LinkButton
        Dim link As New LinkButton()
        link.ApplyStyleSheetSkin(Me)
        link.ID = "linkDeleteScore"
        link.CommandName = "DeleteScoreItem"
        CType(link, IAttributeAccessor).SetAttribute("class", "ContextMenuItem")
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("扣除积分"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As LinkButton
        Dim link As New LinkButton()
        link.ApplyStyleSheetSkin(Me)
        link.ID = "linkSetJiHuoEmial"
        link.CommandName = "SetJiHuoEmialItem"
        CType(link, IAttributeAccessor).SetAttribute("class", "ContextMenuItem")
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("重发激活邮件"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As LinkButton
        Dim link As New LinkButton()
        link.ApplyStyleSheetSkin(Me)
        link.ID = "linkSetEmial"
        link.CommandName = "SetEmialItem"
        CType(link, IAttributeAccessor).SetAttribute("class", "ContextMenuItem")
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("发邮件"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As LinkButton
        Dim link As New LinkButton()
        link.ApplyStyleSheetSkin(Me)
        link.ID = "linkActive"
        link.CommandName = "ActiveItem"
        CType(link, IAttributeAccessor).SetAttribute("class", "ContextMenuItem")
        ' The single-row activate item uses the same client confirm rule as the bulk links:
        ' cancelling stops the postback and the ActiveItem command.
        link.OnClientClick = "return confirm('您将要激活用户')"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("激活"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As LinkButton
        Dim link As New LinkButton()
        link.ApplyStyleSheetSkin(Me)
        link.ID = "linkLock"
        link.CommandName = "LockItem"
        CType(link, IAttributeAccessor).SetAttribute("class", "ContextMenuItem")
        ' Cancelling the confirm dialog stops the LockItem command from reaching RowCommand.
        link.OnClientClick = "return confirm('您将要锁定用户')"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("锁定"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As LinkButton
        Dim link As New LinkButton()
        link.ApplyStyleSheetSkin(Me)
        link.ID = "linkUnLock"
        ' The command name is spelled "UnLocktem" here, and the RowCommand handler has to compare
        ' against that exact string.
        link.CommandName = "UnLocktem"
        CType(link, IAttributeAccessor).SetAttribute("class", "ContextMenuItem")
        ' Cancelling the confirm dialog stops this command from posting back.
        link.OnClientClick = "return confirm('您将要解锁用户')"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("解锁"))
        Return link
    End Function

    ''' <summary>
    ''' Holds the eleven context-menu links of one row. The inline style hides it with both display
    ''' and visibility until the extender shows it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As Panel
        Dim panel As New Panel()
        panel.TemplateControl = Me
        panel.ApplyStyleSheetSkin(Me)
        panel.ID = "DropPanel"
        panel.CssClass = "ContextMenuPanel"
        ' The style value includes a line break and indentation because it is set as one raw
        ' attribute string.
        CType(panel, IAttributeAccessor).SetAttribute("Style", "display: none;" & vbCrLf & "                        text-align: left; visibility: hidden;")
        Dim parser As IParserAccessor = panel
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        " & vbCrLf & "                        "))
        Dim viewLink As LinkButton = __BuildControl__control17()
        parser.AddParsedSubObject(viewLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim setRoleLink As LinkButton = __BuildControl__control18()
        parser.AddParsedSubObject(setRoleLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim scoreLink As LinkButton = __BuildControl__control19()
        parser.AddParsedSubObject(scoreLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim addValueLink As LinkButton = __BuildControl__control20()
        parser.AddParsedSubObject(addValueLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim addScoreLink As LinkButton = __BuildControl__control21()
        parser.AddParsedSubObject(addScoreLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim deleteScoreLink As LinkButton = __BuildControl__control22()
        parser.AddParsedSubObject(deleteScoreLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim activationMailLink As LinkButton = __BuildControl__control23()
        parser.AddParsedSubObject(activationMailLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim mailLink As LinkButton = __BuildControl__control24()
        parser.AddParsedSubObject(mailLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim activeLink As LinkButton = __BuildControl__control25()
        parser.AddParsedSubObject(activeLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim lockLink As LinkButton = __BuildControl__control26()
        parser.AddParsedSubObject(lockLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim unlockLink As LinkButton = __BuildControl__control27()
        parser.AddParsedSubObject(unlockLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Return panel
    End Function

    ''' <summary>
    ''' Template for the user-name column: label, extender and panel are added to the same row cell,
    ''' so the extender's two control IDs resolve within that row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim userNameLabel As Label = __BuildControl__control14()
        parser.AddParsedSubObject(userNameLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim extender As AjaxControlToolkit.DropDownExtender = __BuildControl__control15()
        parser.AddParsedSubObject(extender)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim dropPanel As Panel = __BuildControl__control16()
        parser.AddParsedSubObject(dropPanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control28(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control29(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.CssClass = "head"
    End Sub

    ''' <summary>
    ''' The user-name column, left-aligned in its cells and with a centered header that uses the
    ''' "head" class.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control13), Nothing)
        field.HeaderText = "用户名"
        __BuildControl__control28(field.ItemStyle)
        __BuildControl__control29(field.HeaderStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control31(ByVal __ctrl As TableItemStyle)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control32(ByVal __ctrl As TableItemStyle)
        __ctrl.Width = New Unit(120.0, UnitType.Pixel)
    End Sub

    ''' <summary>
    ''' Email column bound to the "Email" field. BoundField HTML-encodes the value by default, and
    ''' each cell is 120 pixels wide.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As BoundField
        Dim field As New BoundField()
        field.DataField = "Email"
        field.HeaderStyle.CssClass = "head"
        field.HeaderText = "Email"
        __BuildControl__control31(field.HeaderStyle)
        __BuildControl__control32(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control34(ByVal __ctrl As TableItemStyle)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control35(ByVal __ctrl As TableItemStyle)
        __ctrl.Width = New Unit(120.0, UnitType.Pixel)
    End Sub

    ''' <summary>
    ''' Registration date column bound to "CreateDate". The format shows a four-digit year,
    ''' two-digit month and day, and a 24-hour time to the minute, followed by a trailing space.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As BoundField
        Dim field As New BoundField()
        field.DataField = "CreateDate"
        field.DataFormatString = "{0:yyyy-MM-dd HH:mm} "
        field.HeaderStyle.CssClass = "head"
        field.HeaderText = "注册日期"
        __BuildControl__control34(field.HeaderStyle)
        __BuildControl__control35(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control37(ByVal __ctrl As TableItemStyle)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control38(ByVal __ctrl As TableItemStyle)
        __ctrl.Width = New Unit(120.0, UnitType.Pixel)
    End Sub

    ''' <summary>
    ''' Last login column bound to "LastLoginDate". It uses the same date and time pattern as the
    ''' registration column, without the trailing space.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As BoundField
        Dim field As New BoundField()
        field.DataField = "LastLoginDate"
        field.DataFormatString = "{0:yyyy-MM-dd HH:mm}"
        field.HeaderStyle.CssClass = "head"
        field.HeaderText = "最后登录日期"
        __BuildControl__control37(field.HeaderStyle)
        __BuildControl__control38(field.ItemStyle)
        Return field
    End Function

    ''' <summary>
    ''' The roles cell holds a Literal whose Text is not set here or by any binding expression. It
    ''' stays empty unless code that runs after the row exists fills it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As Literal
        Dim rolesLiteral As New Literal()
        rolesLiteral.TemplateControl = Me
        rolesLiteral.ID = "lblUserRoles"
        Return rolesLiteral
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control40(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim rolesLiteral As Literal = __BuildControl__control41()
        parser.AddParsedSubObject(rolesLiteral)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control42(ByVal __ctrl As TableItemStyle)
        __ctrl.Width = New Unit(150.0, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control43(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.CssClass = "head"
    End Sub

    ''' <summary>
    ''' The user group column: it wraps the Literal template, has a 150-pixel item width and a
    ''' centered "head" header.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control40), Nothing)
        field.HeaderText = "所在用户组"
        __BuildControl__control42(field.ItemStyle)
        __BuildControl__control43(field.HeaderStyle)
        Return field
    End Function

    ''' <summary>
    ''' Row edit link. Its EditItem command goes through the grid's RowCommand like the context-menu
    ''' items.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control46() As LinkButton
        Dim link As New LinkButton()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "linkEdit"
        link.CommandName = "EditItem"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("修改"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control47() As LinkButton
        Dim link As New LinkButton()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "btnDel"
        link.CommandName = "DelItem"
        ' Uses window.confirm. Returning false stops the DelItem postback when the user cancels.
        link.OnClientClick = "return window.confirm('确定要删除用户吗');"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("删除"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control45(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    " & vbCrLf & "                    " & vbCrLf & "                    "))
        Dim editLink As LinkButton = __BuildControl__control46()
        parser.AddParsedSubObject(editLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim deleteLink As LinkButton = __BuildControl__control47()
        parser.AddParsedSubObject(deleteLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    ''' <summary>
    ''' The explicit empty CssClass means the action cells carry no class, only center alignment and
    ''' an 80-pixel width.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control48(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = ""
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.Width = New Unit(80.0, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control49(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.CssClass = "head"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control45), Nothing)
        field.HeaderText = "操作"
        __BuildControl__control48(field.ItemStyle)
        __BuildControl__control49(field.HeaderStyle)
        Return field
    End Function

    ''' <summary>
    ''' The column order sets each cell's index in a row: selection 0, user name 1, Email 2,
    ''' registration 3, last login 4, groups 5, actions 6. Reordering shifts every index after the
    ''' change.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As DataControlFieldCollection)
        Dim selectField As TemplateField = __BuildControl__control7()
        __ctrl.Add(selectField)
        Dim userNameField As TemplateField = __BuildControl__control12()
        __ctrl.Add(userNameField)
        Dim emailField As BoundField = __BuildControl__control30()
        __ctrl.Add(emailField)
        Dim createDateField As BoundField = __BuildControl__control33()
        __ctrl.Add(createDateField)
        Dim lastLoginField As BoundField = __BuildControl__control36()
        __ctrl.Add(lastLoginField)
        Dim rolesField As TemplateField = __BuildControl__control39()
        __ctrl.Add(rolesField)
        Dim actionsField As TemplateField = __BuildControl__control44()
        __ctrl.Add(actionsField)
    End Sub

    ''' <summary>
    ''' Builds the user grid and stores it in the inherited userList field. Columns come only from
    ''' __BuildControl__control6.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluserList() As Global.Tordevik.Control.GridView
        Dim grid As New Global.Tordevik.Control.GridView()
        userList = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "userList"
        grid.AutoGenerateColumns = False
        Dim keyNames(0) As String
        keyNames(0) = "UserId"
        ' Names UserId as the key field for each bound row, so the bound data must supply a UserId
        ' field.
        grid.DataKeyNames = keyNames
        grid.CssClass = "tab"
        grid.Width = New Unit(100.0, UnitType.Percentage)
        __BuildControl__control6(grid.Columns)
        ' Row commands from every link in the row templates arrive at this single base handler.
        ' The commands are told apart by CommandName.
        RemoveHandler grid.RowCommand, AddressOf MyBase.roleList_RowCommand
        AddHandler grid.RowCommand, AddressOf MyBase.roleList_RowCommand
        ' RowDataBound fires after each row's data binding. This is the point where row controls
        ' exist together with their data.
        RemoveHandler grid.RowDataBound, AddressOf MyBase.roleList_RowDataBound
        AddHandler grid.RowDataBound, AddressOf MyBase.roleList_RowDataBound
        Return grid
    End Function

    ''' <summary>
    ''' Content for the "contentlist" placeholder. The grid is its only parsed child, and rendering
    ''' is taken over by __RenderContent4.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent4(ByVal __ctrl As Control)
        Dim grid As Global.Tordevik.Control.GridView = __BuildControluserList()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(grid)
        ' With a render delegate set, the container renders through __RenderContent4 instead of
        ' rendering its children by itself. That is why the grid is rendered explicitly there.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent4))
    End Sub

    ''' <summary>
    ''' Writes the grid first and then the checkFan script. Controls(0) is the grid only because
    ''' __BuildControlContent4 adds nothing before it.
    ''' </summary>
    Private Sub __RenderContent4(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(0).RenderControl(__w)
        ' The script uses $get to find the grid table and jQuery to set each checkbox inside it to
        ' the checked state of the clicked box. The checkAll box sits outside the grid, so it is
        ' not changed.
        __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & " " & vbCrLf & "     function checkFan(obj)" & vbCrLf & "     {" & vbCrLf & "        var table =  $get(""")
        ' ClientID is read at render time, when the master page and placeholder prefixes are
        ' already part of the id. The script therefore targets the rendered table id, not the
        ' plain server ID "userList".
        __w.Write(userList.ClientID)
        __w.Write(""");" & vbCrLf & "        $(table).find(""input[type='checkbox']"").each(function() {" & vbCrLf & vbCrLf & "            $(this).attr(""checked"", $(obj).attr(""checked""));" & vbCrLf & "        });" & vbCrLf & "    }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
    End Sub

    ''' <summary>
    ''' Builds the pager and stores it in the inherited userPage field. With UrlPaging on, paging is
    ''' driven through the URL rather than form posts.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControluserPage() As Global.Wuqi.Webdiyer.AspNetPager
        Dim pager As New Global.Wuqi.Webdiyer.AspNetPager()
        userPage = pager
        pager.TemplateControl = Me
        pager.ApplyStyleSheetSkin(Me)
        pager.ID = "userPage"
        pager.UrlPaging = True
        Dim parser As IParserAccessor = pager
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        ' The base userPage_PageChanging handles page changes, with a single subscription kept by
        ' the remove-then-add pattern.
        RemoveHandler pager.PageChanging, AddressOf MyBase.userPage_PageChanging
        AddHandler pager.PageChanging, AddressOf MyBase.userPage_PageChanging
        Return pager
    End Function

    ''' <summary>
    ''' Content for the "pages" placeholder: the pager surrounded by whitespace literals.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent5(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim pager As Global.Wuqi.Webdiyer.AspNetPager = __BuildControluserPage()
        parser.AddParsedSubObject(pager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    ''' <summary>
    ''' Sets the master page and registers the five placeholder templates. Each name must match a
    ''' ContentPlaceHolder ID in list.master, or the master page cannot be applied.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_users_list_aspx)
        ' The path is relative to the page's folder, so from ~/admin/Users it resolves to
        ' ~/admin/list.master, the same file as the second dependency path.
        __ctrl.MasterPageFile = "../list.master"
        __ctrl.Title = "无标题页"
        ' Culture is initialized before any content template is registered.
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("seahchbox", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        MyBase.AddContentTemplate("menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent3)))
        MyBase.AddContentTemplate("contentlist", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent4)))
        MyBase.AddContentTemplate("pages", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent5)))
        Dim parser As IParserAccessor = __ctrl
        ' Whitespace between the page's content blocks. It is added to the page itself rather than
        ' to any placeholder.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    ''' <summary>
    ''' The order matters. The resource pointer is set before the tree is built, so the resource
    ''' literal in the search box can read its text. The dependencies are attached after the tree.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    ''' <summary>
    ''' Returns a fixed number for this page type. View state checks include the type hash, so
    ''' changing it rejects view state rendered with the old value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1872626570
    End Function

    ''' <summary>
    ''' Satisfies the IHttpHandler interface declared on the class by passing the request straight
    ''' to the base page's processing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
