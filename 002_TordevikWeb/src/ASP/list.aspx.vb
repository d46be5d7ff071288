' Builds the control tree of the admin role list page: it sets the master page and fills four of
' its content regions with a breadcrumb, a toolbar (select-all box, add link, bulk delete button),
' a grid of roles and a script block. The grid has six template columns whose cells are created
' once per row and filled during row data binding by handlers that read fields of the current role
' record through Eval. Row buttons raise named commands through the grid's RowCommand event,
' handled by roleList_RowCommand; that handler and btnDel_Click, roleList_RowDataBound,
' GetUsersCount and the addRoles, btnDel and roleList fields come from the inherited list class.
' The string resource and file dependency list are shared: the first instance constructed sets
' them up, and FrameworkInitialize reuses them on every request.
Imports Tordevik.Web
Imports System
Imports System.Collections.Generic
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.Profile
Imports System.Web.Security
Imports Tordevik.DataModel.CMS
Imports Tordevik.Web.Manage
Imports Tordevik.Web.Manage.Roles

Namespace Global.ASP
''' <summary>
''' Page class for ~/admin/Roles/list.aspx; it adds only control construction and binding on top of
''' the inherited list class, and is registered as a session-enabled HTTP handler through the two
''' interfaces.
''' </summary>
Public Class admin_roles_list_aspx
    Inherits Tordevik.Web.Manage.Roles.list
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared flag marking the one-time setup as done; once it is True, later constructors skip
    ''' reading the resource and rebuilding the dependency list.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Shared string resource read once by the first instance and handed to every instance in
    ''' FrameworkInitialize.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Shared wrapped dependency list: the page, both master pages and the footer control, so a
    ''' change to any of the four files invalidates the compiled page.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        ' Relative paths used by this page, such as "../list.master" and "add.aspx", resolve
        ' against this virtual path, giving ~/admin/list.master and ~/admin/Roles/add.aspx.
        Me.AppRelativeVirtualPath = "~/admin/Roles/list.aspx"
        If Not admin_roles_list_aspx.__initialized Then
            admin_roles_list_aspx.__stringResource = Me.ReadStringResource()
            ' An upper bound of 3 gives four slots, indexes 0 to 3, one for each file below.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Roles/list.aspx"
            dependencies(1) = "~/admin/list.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' The wrapped list is kept in the shared field so AddWrappedFileDependencies can
            ' attach it per request without rebuilding it.
            admin_roles_list_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            admin_roles_list_aspx.__initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            ' CType throws InvalidCastException if the configured profile is not a DefaultProfile.
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        ' Static breadcrumb markup for the "navigator" region; it contains no server controls.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; 用户组管理</div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControladdRoles() As System.Web.UI.HtmlControls.HtmlAnchor
        Dim anchor As System.Web.UI.HtmlControls.HtmlAnchor = New System.Web.UI.HtmlControls.HtmlAnchor()
        ' Stores the anchor in the inherited addRoles field so code in the base class can reach it
        ' after the tree is built.
        Me.addRoles = anchor
        anchor.TemplateControl = Me
        anchor.ID = "addRoles"
        ' Relative link, resolved against this page's folder to ~/admin/Roles/add.aspx.
        anchor.HRef = "add.aspx"
        Dim parser As System.Web.UI.IParserAccessor = CType(anchor, System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("新增用户组"))
        Return anchor
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnDel() As System.Web.UI.WebControls.LinkButton
        Dim button As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
        Me.btnDel = button
        button.TemplateControl = Me
        ' The theme skin is applied before the explicit assignments below, so values set here win
        ' over the stylesheet theme.
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnDel"
        ' confirm returns false when the user cancels, which stops the postback, so btnDel_Click
        ' runs only after the user agrees.
        button.OnClientClick = "return confirm('确定要删除用户组吗')"
        Dim parser As System.Web.UI.IParserAccessor = CType(button, System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("删除用户组"))
        ' Removing before adding keeps btnDel_Click subscribed exactly once even if this builder
        ' runs again for the same button.
        RemoveHandler button.Click, AddressOf Me.btnDel_Click
        AddHandler button.Click, AddressOf Me.btnDel_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent3(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        ' The select-all box is plain HTML, not a server control; its click calls checkFan, which
        ' __RenderContent5 writes into the "pages" region.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""checkAll"">全选</label> ┊ "))
        Dim anchor As System.Web.UI.HtmlControls.HtmlAnchor = Me.__BuildControladdRoles()
        parser.AddParsedSubObject(anchor)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(" ┊ "))
        ' Toolbar order is select-all, add link, delete button, separated by literal dividers.
        Dim button As System.Web.UI.WebControls.LinkButton = Me.__BuildControlbtnDel()
        parser.AddParsedSubObject(button)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As System.Web.UI.WebControls.CheckBox
        Dim box As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        ' Every row gets its own CheckBox1; the row's naming container keeps their client ids
        ' distinct, and checkFan in the page script toggles them all.
        box.ID = "CheckBox1"
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim box As System.Web.UI.WebControls.CheckBox = Me.__BuildControl__control5()
        parser.AddParsedSubObject(box)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        ' Fixes the selection column at 30 pixels and centres the box.
        __ctrl.Width = New System.Web.UI.WebControls.Unit(30.0R, System.Web.UI.WebControls.UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.CssClass = "head"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.WebControls.TemplateField
        Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
        ' The builder calls __BuildControl__control4 once per grid row, so each row gets new
        ' instances of the cell controls.
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control4), Nothing)
        field.HeaderText = "选择"
        Me.__BuildControl__control6(field.ItemStyle)
        Me.__BuildControl__control7(field.HeaderStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As System.Web.UI.WebControls.Label
        Dim label As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "LabelRoleName"
        label.CssClass = "ContextMenuLabel"
        ' The label text is empty until the row binds; __DataBinding__control10 then fills it.
        AddHandler label.DataBinding, AddressOf Me.__DataBinding__control10
        Return label
    End Function

    Public Sub __DataBinding__control10(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.WebControls.Label = CType(sender, System.Web.UI.WebControls.Label)
        Dim Container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
        ' Page.Eval reads from the data item currently being bound, which during grid row binding
        ' is that row's role record; for example RoleName "Editors" becomes the label text
        ' "Editors", and a null value gives an empty label.
        target.Text = System.Convert.ToString(Me.Eval("RoleName"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim label As System.Web.UI.WebControls.Label = Me.__BuildControl__control10()
        parser.AddParsedSubObject(label)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                   " & vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control12(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.CssClass = "head"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As System.Web.UI.WebControls.TemplateField
        Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
        ' Name column: one bound label per row, centred, with the shared "head" header class.
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control9), Nothing)
        field.HeaderText = "用户组名称"
        Me.__BuildControl__control11(field.ItemStyle)
        Me.__BuildControl__control12(field.HeaderStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As System.Web.UI.DataBoundLiteralControl
        ' Two static strings around one bound slot: it renders static 0, then bound value 0, then
        ' static 1, i.e. indentation, the value, then a line break.
        Dim literal As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                    ")
        literal.SetStaticString(1, vbCrLf & "                ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control15
        Return literal
    End Function

    Public Sub __DataBind__control15(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Dim Container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
        ' The comparison is case-sensitive on the value's text: a Boolean True gives the first
        ' choice, while False or any other text gives the second; a null value throws on ToString.
        target.SetDataBoundString(0, System.Convert.ToString(If(Me.Eval("IsAdminRole").ToString() = "True", "是", "否"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As System.Web.UI.Control)
        Dim literal As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control15()
        Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(literal)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = ""
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.Width = New System.Web.UI.WebControls.Unit(80.0R, System.Web.UI.WebControls.UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.CssClass = "head"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As System.Web.UI.WebControls.TemplateField
        Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
        ' Admin-role flag column, 80 pixels wide, rendered as one of two fixed words per row.
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control14), Nothing)
        field.HeaderText = "后台用户组"
        Me.__BuildControl__control16(field.ItemStyle)
        Me.__BuildControl__control17(field.HeaderStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As System.Web.UI.DataBoundLiteralControl
        Dim literal As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                    ")
        literal.SetStaticString(1, vbCrLf & "                ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control20
        Return literal
    End Function

    Public Sub __DataBind__control20(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Dim Container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
        ' Same rule as the admin column, applied to IsSystemSign, which also controls whether the
        ' row's delete button is enabled.
        target.SetDataBoundString(0, System.Convert.ToString(If(Me.Eval("IsSystemSign").ToString() = "True", "是", "否"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control19(ByVal __ctrl As System.Web.UI.Control)
        Dim literal As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control20()
        Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(literal)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control21(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = ""
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.Width = New System.Web.UI.WebControls.Unit(80.0R, System.Web.UI.WebControls.UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control22(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.CssClass = "head"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As System.Web.UI.WebControls.TemplateField
        Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control19), Nothing)
        field.HeaderText = "系统用户组"
        Me.__BuildControl__control21(field.ItemStyle)
        Me.__BuildControl__control22(field.HeaderStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As System.Web.UI.DataBoundLiteralControl
        Dim literal As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                    ")
        literal.SetStaticString(1, vbCrLf & "                ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control25
        Return literal
    End Function

    Public Sub __DataBind__control25(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Dim Container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
        ' RoleId is turned into text and parsed back, then passed to GetUsersCount; for RoleId 7
        ' the call is GetUsersCount(7) and its result is written as text using the current
        ' culture. Text that is not an integer throws FormatException.
        target.SetDataBoundString(0, System.Convert.ToString(Me.GetUsersCount(Integer.Parse(Me.Eval("RoleId").ToString())), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control24(ByVal __ctrl As System.Web.UI.Control)
        Dim literal As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control25()
        Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(literal)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control26(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = ""
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.Width = New System.Web.UI.WebControls.Unit(80.0R, System.Web.UI.WebControls.UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control27(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.CssClass = "head"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As System.Web.UI.WebControls.TemplateField
        Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
        ' Member count column; one GetUsersCount call is made for each row bound.
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control24), Nothing)
        field.HeaderText = "人数"
        Me.__BuildControl__control26(field.ItemStyle)
        Me.__BuildControl__control27(field.HeaderStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As System.Web.UI.WebControls.LinkButton
        Dim button As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "linkEdit"
        ' The button posts back with this command name, which the grid passes to
        ' roleList_RowCommand as the command of the row event.
        button.CommandName = "EditItem"
        Dim parser As System.Web.UI.IParserAccessor = CType(button, System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("修改"))
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As System.Web.UI.WebControls.LinkButton
        Dim button As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "linkPermission"
        ' Same postback route as the edit button, told apart only by this command name.
        button.CommandName = "SetPermission"
        Dim parser As System.Web.UI.IParserAccessor = CType(button, System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("权限"))
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As System.Web.UI.WebControls.LinkButton
        Dim button As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "LinkDelete"
        button.CommandName = "DeleteItem"
        ' Cancelling the browser prompt stops the postback, so no DeleteItem command reaches the
        ' grid.
        button.OnClientClick = "return window.confirm('确定要删除用户组吗');"
        Dim parser As System.Web.UI.IParserAccessor = CType(button, System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("删除"))
        ' Enabled is decided per row at binding time, by __DataBinding__control32.
        AddHandler button.DataBinding, AddressOf Me.__DataBinding__control32
        Return button
    End Function

    Public Sub __DataBinding__control32(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.WebControls.LinkButton = CType(sender, System.Web.UI.WebControls.LinkButton)
        Dim Container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
        ' Enabled only when the IsSystemSign text is exactly "False", so system roles show a
        ' disabled delete link that cannot post the DeleteItem command.
        target.Enabled = Me.Eval("IsSystemSign").ToString() = "False"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control29(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        ' Action cell: edit, permission and delete buttons in that order, separated by whitespace
        ' literals.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                   " & vbCrLf & "                    " & vbCrLf & "                    "))
        Dim editButton As System.Web.UI.WebControls.LinkButton = Me.__BuildControl__control30()
        parser.AddParsedSubObject(editButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim permissionButton As System.Web.UI.WebControls.LinkButton = Me.__BuildControl__control31()
        parser.AddParsedSubObject(permissionButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim deleteButton As System.Web.UI.WebControls.LinkButton = Me.__BuildControl__control32()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control33(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.CssClass = "head"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control34(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = ""
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.Width = New System.Web.UI.WebControls.Unit(80.0R, System.Web.UI.WebControls.UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As System.Web.UI.WebControls.TemplateField
        Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control29), Nothing)
        field.HeaderText = "操作"
        ' Header and item styles are set in the reverse order of the other columns; the two styles
        ' are independent, so the result is the same.
        Me.__BuildControl__control33(field.HeaderStyle)
        Me.__BuildControl__control34(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.DataControlFieldCollection)
        Dim selectField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control3()
        __ctrl.Add(selectField)
        Dim nameField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control8()
        __ctrl.Add(nameField)
        Dim adminField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control13()
        __ctrl.Add(adminField)
        Dim systemField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control18()
        __ctrl.Add(systemField)
        Dim countField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control23()
        __ctrl.Add(countField)
        Dim actionField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control28()
        __ctrl.Add(actionField)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlroleList() As Tordevik.Control.GridView
        Dim grid As Tordevik.Control.GridView = New Tordevik.Control.GridView()
        ' Assigned to the inherited roleList field; __RenderContent5 later reads its ClientID from
        ' here.
        Me.roleList = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "roleList"
        ' With auto-generation off, only the six template columns added below appear, whatever
        ' fields the bound data has.
        grid.AutoGenerateColumns = False
        Dim keyNames(0) As String
        keyNames(0) = "RoleId"
        ' Keeps each row's RoleId in the grid's DataKeys, so postback handlers can get a row's id
        ' without reading cell text.
        grid.DataKeyNames = keyNames
        grid.CssClass = "tab"
        grid.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Percentage)
        Me.__BuildControl__control2(grid.Columns)
        ' Remove-then-add keeps each handler attached exactly once.
        RemoveHandler grid.RowCommand, AddressOf Me.roleList_RowCommand
        AddHandler grid.RowCommand, AddressOf Me.roleList_RowCommand
        ' roleList_RowDataBound runs for each row after that row's cell handlers have bound.
        RemoveHandler grid.RowDataBound, AddressOf Me.roleList_RowDataBound
        AddHandler grid.RowDataBound, AddressOf Me.roleList_RowDataBound
        Return grid
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent4(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim grid As Tordevik.Control.GridView = Me.__BuildControlroleList()
        parser.AddParsedSubObject(grid)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("    " & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent5(ByVal __ctrl As System.Web.UI.Control)
        ' The "pages" region has no child controls; it is rendered by writing markup directly, so
        ' the delegate runs at render time, when roleList.ClientID is final.
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderContent5))
    End Sub

    Private Sub __RenderContent5(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        ' Opens a left-aligned div and a script that defines checkFan; the grid's client id is
        ' spliced into the $get call next.
        __w.Write(vbCrLf & "<div style=""text-align:left"">        " & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & " " & vbCrLf & "     function checkFan(obj)" & vbCrLf & "     {" & vbCrLf & "        var table =  $get(""")
        ' Writing the id at render time makes the script find the table as the grid actually
        ' renders, wherever naming containers place it.
        __w.Write(Me.roleList.ClientID)
        ' checkFan copies the checked state of the clicked box to every checkbox input inside the
        ' grid table, covering each row's CheckBox1; the div opened above is not closed in this
        ' region.
        __w.Write(""");" & vbCrLf & "        $(table).find(""input[type='checkbox']"").each(function() {" & vbCrLf & vbCrLf & "            $(this).attr(""checked"", $(obj).attr(""checked""));" & vbCrLf & "        });" & vbCrLf & "    }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_roles_list_aspx)
        ' Resolves to ~/admin/list.master, the same file listed in the dependencies so an edit to
        ' it recompiles this page.
        __ctrl.MasterPageFile = "../list.master"
        __ctrl.Title = "无标题页"
        ' Culture is set before the content templates are registered, so any culture-sensitive
        ' formatting later in the request uses it.
        Me.InitializeCulture()
        ' Each key must match a ContentPlaceHolder id in the master page; a key with no matching
        ' placeholder makes page setup fail at runtime.
        Me.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("menu", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent3)))
        Me.AddContentTemplate("contentlist", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent4)))
        Me.AddContentTemplate("pages", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent5)))
        ' Whitespace between the page's content blocks, added straight to the page as four
        ' separate literals.
        Dim parser As System.Web.UI.IParserAccessor = CType(__ctrl, System.Web.UI.IParserAccessor)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base call runs first; then the string resource pointer, the control tree and the
        ' file dependencies are attached in that order, all before Init, so controls exist when
        ' view state and postback events are processed.
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(admin_roles_list_aspx.__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(admin_roles_list_aspx.__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1339091
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Delegates request handling unchanged to the base Page pipeline.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
