Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class admin_menu_proprtyshortcut_aspx
    Inherits Tordevik.Web.Manage.[Module].proprtyshortcut
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/admin/Menu/proprtyshortcut.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/Menu/proprtyshortcut.aspx"
            dependencies(1) = "~/admin/list.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile 属性。
    '''</summary>
    '''<remarks>
    '''自动生成。
    '''</remarks>
    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance 属性。
    '''</summary>
    '''<remarks>
    '''自动生成。
    '''</remarks>
    Protected Shadows ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal ctrl As Control)
        Dim accessor As IParserAccessor = ctrl
        accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt; 快捷方式管理" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSearch() As TextBox
        Dim searchBox As New TextBox()
        Me.txtSearch = searchBox
        searchBox.TemplateControl = Me
        searchBox.ApplyStyleSheetSkin(Me)
        searchBox.ID = "txtSearch"
        Return searchBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSearch() As Button
        Dim searchButton As New Button()
        Me.btnSearch = searchButton
        searchButton.TemplateControl = Me
        searchButton.ApplyStyleSheetSkin(Me)
        searchButton.ID = "btnSearch"
        searchButton.Text = "搜 索"
        RemoveHandler searchButton.Click, AddressOf MyBase.btnSearch_Click
        AddHandler searchButton.Click, AddressOf MyBase.btnSearch_Click
        Return searchButton
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal ctrl As Control)
        Dim searchBox As TextBox = __BuildControltxtSearch()
        Dim accessor As IParserAccessor = ctrl
        accessor.AddParsedSubObject(searchBox)
        Dim searchButton As Button = __BuildControlbtnSearch()
        accessor.AddParsedSubObject(searchButton)
        ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent2))
    End Sub

    Private Sub __RenderContent2(ByVal writer As HtmlTextWriter, ByVal parameterContainer As Control)
        writer.Write(vbCrLf & vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "        //<![CDATA[" & vbCrLf & "        $(document).ready(function() {" & vbCrLf & "            $(""#")
        writer.Write(Me.ShortcutGrid.ClientID)
        MyBase.WriteUTF8ResourceString(writer, 359292, 427, False)
        parameterContainer.Controls(0).RenderControl(writer)
        writer.Write(vbCrLf & "            ")
        parameterContainer.Controls(1).RenderControl(writer)
        writer.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnAdd() As LinkButton
        Dim addButton As New LinkButton()
        Me.btnAdd = addButton
        addButton.TemplateControl = Me
        addButton.ApplyStyleSheetSkin(Me)
        addButton.ID = "btnAdd"
        Dim accessor As IParserAccessor = addButton
        accessor.AddParsedSubObject(New LiteralControl("新增快捷方式"))
        RemoveHandler addButton.Click, AddressOf MyBase.btnAdd_Click
        AddHandler addButton.Click, AddressOf MyBase.btnAdd_Click
        Return addButton
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnUnLock() As LinkButton
        Dim deleteButton As New LinkButton()
        Me.btnUnLock = deleteButton
        deleteButton.TemplateControl = Me
        deleteButton.ApplyStyleSheetSkin(Me)
        deleteButton.ID = "btnUnLock"
        deleteButton.OnClientClick = "return window.confirm('您确定要删除所选中的快捷方式吗？')"
        Dim accessor As IParserAccessor = deleteButton
        accessor.AddParsedSubObject(New LiteralControl("删除快捷方式"))
        RemoveHandler deleteButton.Click, AddressOf MyBase.btnUnLock_Click
        AddHandler deleteButton.Click, AddressOf MyBase.btnUnLock_Click
        Return deleteButton
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent3(ByVal ctrl As Control)
        Dim accessor As IParserAccessor = ctrl
        accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "    <input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""checkAll"">全选</label> ┊" & vbCrLf & "    "))
        Dim addButton As LinkButton = __BuildControlbtnAdd()
        accessor.AddParsedSubObject(addButton)
        accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim deleteButton As LinkButton = __BuildControlbtnUnLock()
        accessor.AddParsedSubObject(deleteButton)
        accessor.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As CheckBox
        Dim selectBox As New CheckBox()
        selectBox.TemplateControl = Me
        selectBox.ApplyStyleSheetSkin(Me)
        selectBox.ID = "CheckBox1"
        Return selectBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal ctrl As Control)
        Dim accessor As IParserAccessor = ctrl
        accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim selectBox As CheckBox = __BuildControl__control5()
        accessor.AddParsedSubObject(selectBox)
        accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Center
        style.Width = New Unit(30.0R, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Center
        style.CssClass = "head"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control4), Nothing)
        field.HeaderText = "选择"
        __BuildControl__control6(field.ItemStyle)
        __BuildControl__control7(field.HeaderStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As Label
        Dim nameLabel As New Label()
        nameLabel.TemplateControl = Me
        nameLabel.ApplyStyleSheetSkin(Me)
        nameLabel.ID = "labOperationName"
        nameLabel.CssClass = "ContextMenuLabel"
        DirectCast(nameLabel, IAttributeAccessor).SetAttribute("Style", "display: block;")
        AddHandler nameLabel.DataBinding, AddressOf Me.__DataBinding__control10
        Return nameLabel
    End Function

    Public Sub __DataBinding__control10(ByVal sender As Object, ByVal e As EventArgs)
        Dim nameLabel As Label = DirectCast(sender, Label)
        Dim container As IDataItemContainer = DirectCast(nameLabel.BindingContainer, IDataItemContainer)
        nameLabel.Text = Convert.ToString(MyBase.Eval("ShortcutName"), Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As AjaxControlToolkit.DropDownExtender
        Dim extender As New AjaxControlToolkit.DropDownExtender()
        extender.TemplateControl = Me
        extender.ApplyStyleSheetSkin(Me)
        extender.ID = "DDE"
        extender.TargetControlID = "labOperationName"
        extender.DropDownControlID = "DropPanel"
        Return extender
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(2, 1)
        literal.SetStaticString(0, vbCrLf & "                        <a href=""shortcutinfo.aspx?shortcutId=")
        literal.SetStaticString(1, "&returnUrl=adminshortcutlist.aspx""" & vbCrLf & "                            class=""ContextMenuItem"">查看</a> <a class=""ContextMenuItem"" ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control13
        Return literal
    End Function

    Public Sub __DataBind__control13(ByVal sender As Object, ByVal e As EventArgs)
        Dim literal As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = DirectCast(literal.BindingContainer, IDataItemContainer)
        literal.SetDataBoundString(0, Convert.ToString(MyBase.Eval("ShortcutId"), Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(3, 2)
        literal.SetStaticString(0, "' == 'True')window.location.href='updateshortcut.aspx?shortcutId=")
        literal.SetStaticString(1, "&updateType=me&returnUrl=proprtyshortcut.aspx'"">" & vbCrLf & "                        修改</a> <a onclick=""return window.confirm('您确定要删除所选中的快捷方式吗？')""" & vbCrLf & "                                    href=""menu.aspx?type=deleteshortcut&menuIdList=")
        literal.SetStaticString(2, "&returnUrl=proprtyshortcut.aspx""" & vbCrLf & "                                    class=""ContextMenuItem"">删除</a>" & vbCrLf & "                    ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control14
        Return literal
    End Function

    Public Sub __DataBind__control14(ByVal sender As Object, ByVal e As EventArgs)
        Dim literal As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = DirectCast(literal.BindingContainer, IDataItemContainer)
        literal.SetDataBoundString(0, Convert.ToString(MyBase.Eval("ShortcutId"), Globalization.CultureInfo.CurrentCulture))
        literal.SetDataBoundString(1, Convert.ToString(MyBase.Eval("ShortcutId"), Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As Panel
        Dim dropPanel As New Panel()
        dropPanel.TemplateControl = Me
        dropPanel.ApplyStyleSheetSkin(Me)
        dropPanel.ID = "DropPanel"
        dropPanel.CssClass = "ContextMenuPanel"
        DirectCast(dropPanel, IAttributeAccessor).SetAttribute("Style", "display: none;" & vbCrLf & "                        text-align: left; visibility: hidden;")
        Dim viewLiteral As DataBoundLiteralControl = __BuildControl__control13()
        Dim accessor As IParserAccessor = dropPanel
        accessor.AddParsedSubObject(viewLiteral)
        Dim editLiteral As DataBoundLiteralControl = __BuildControl__control14()
        accessor.AddParsedSubObject(editLiteral)
        dropPanel.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control12))
        Return dropPanel
    End Function

    Private Sub __Render__control12(ByVal writer As HtmlTextWriter, ByVal parameterContainer As Control)
        parameterContainer.Controls(0).RenderControl(writer)
        writer.Write(If(Not checkShortcutEdit, "disabled='disabled'", ""))
        writer.Write(" href=""#""  onclick=""if('")
        writer.Write(checkShortcutEdit)
        parameterContainer.Controls(1).RenderControl(writer)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal ctrl As Control)
        Dim accessor As IParserAccessor = ctrl
        accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim nameLabel As Label = __BuildControl__control10()
        accessor.AddParsedSubObject(nameLabel)
        accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim extender As AjaxControlToolkit.DropDownExtender = __BuildControl__control11()
        accessor.AddParsedSubObject(extender)
        accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim dropPanel As Panel = __BuildControl__control12()
        accessor.AddParsedSubObject(dropPanel)
        accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control15(ByVal style As TableItemStyle)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control9), Nothing)
        field.HeaderText = "快捷方式名称"
        field.HeaderStyle.CssClass = "head"
        __BuildControl__control15(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal style As TableItemStyle)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control18(ByVal style As TableItemStyle)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As BoundField
        Dim field As New BoundField()
        field.DataField = "NavigateUrl"
        field.HeaderStyle.CssClass = "head"
        field.HeaderText = "链接地址"
        __BuildControl__control17(field.HeaderStyle)
        __BuildControl__control18(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control20(ByVal style As TableItemStyle)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control21(ByVal style As TableItemStyle)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As BoundField
        Dim field As New BoundField()
        field.DataField = "Target"
        field.HeaderStyle.CssClass = "head"
        field.HeaderText = "链接目标"
        __BuildControl__control20(field.HeaderStyle)
        __BuildControl__control21(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control23(ByVal style As TableItemStyle)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control24(ByVal style As TableItemStyle)
        style.Width = New Unit(30.0R, UnitType.Pixel)
        style.HorizontalAlign = HorizontalAlign.Center
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As BoundField
        Dim field As New BoundField()
        field.DataField = "ShowOrder"
        field.HeaderStyle.CssClass = "head"
        field.HeaderText = "顺序"
        __BuildControl__control23(field.HeaderStyle)
        __BuildControl__control24(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As DataBoundLiteralControl
        Dim literal As New DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        literal.SetStaticString(0, "' == 'True')window.location.href='updateshortcut.aspx?shortcutId=")
        literal.SetStaticString(1, "&updateType=me&returnUrl=proprtyshortcut.aspx'"">" & vbCrLf & "                        修改</a>" & vbCrLf & "                    ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control27
        Return literal
    End Function

    Public Sub __DataBind__control27(ByVal sender As Object, ByVal e As EventArgs)
        Dim literal As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = DirectCast(literal.BindingContainer, IDataItemContainer)
        literal.SetDataBoundString(0, Convert.ToString(MyBase.Eval("ShortcutId"), Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As LinkButton
        Dim deleteButton As New LinkButton()
        deleteButton.TemplateControl = Me
        deleteButton.ApplyStyleSheetSkin(Me)
        deleteButton.ID = "btnDel"
        deleteButton.CommandName = "DelItem"
        deleteButton.OnClientClick = "return window.confirm('您确定要删除所选中的快捷方式吗？')"
        Dim accessor As IParserAccessor = deleteButton
        accessor.AddParsedSubObject(New LiteralControl("删除"))
        Return deleteButton
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control26(ByVal ctrl As Control)
        Dim editLiteral As DataBoundLiteralControl = __BuildControl__control27()
        Dim accessor As IParserAccessor = ctrl
        accessor.AddParsedSubObject(editLiteral)
        Dim deleteButton As LinkButton = __BuildControl__control28()
        accessor.AddParsedSubObject(deleteButton)
        ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control26))
    End Sub

    Private Sub __Render__control26(ByVal writer As HtmlTextWriter, ByVal parameterContainer As Control)
        writer.Write(vbCrLf & "                    <a ")
        writer.Write(If(Not checkShortcutEdit, "disabled='disabled'", ""))
        writer.Write(" href=""#""  onclick=""if('")
        writer.Write(checkShortcutEdit)
        parameterContainer.Controls(0).RenderControl(writer)
        parameterContainer.Controls(1).RenderControl(writer)
        writer.Write(vbCrLf & "                ")
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control29(ByVal style As TableItemStyle)
        style.CssClass = ""
        style.Width = New Unit(60.0R, UnitType.Pixel)
        style.HorizontalAlign = HorizontalAlign.Center
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control30(ByVal style As TableItemStyle)
        style.HorizontalAlign = HorizontalAlign.Center
        style.CssClass = "head"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control26), Nothing)
        field.HeaderText = "操作"
        __BuildControl__control29(field.ItemStyle)
        __BuildControl__control30(field.HeaderStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal columns As DataControlFieldCollection)
        Dim selectField As TemplateField = __BuildControl__control3()
        columns.Add(selectField)
        Dim nameField As TemplateField = __BuildControl__control8()
        columns.Add(nameField)
        Dim urlField As BoundField = __BuildControl__control16()
        columns.Add(urlField)
        Dim targetField As BoundField = __BuildControl__control19()
        columns.Add(targetField)
        Dim orderField As BoundField = __BuildControl__control22()
        columns.Add(orderField)
        Dim operationField As TemplateField = __BuildControl__control25()
        columns.Add(operationField)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlShortcutGrid() As GridView
        Dim grid As New GridView()
        Me.ShortcutGrid = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "ShortcutGrid"
        grid.AutoGenerateColumns = False
        Dim keyNames As String() = New String(0) {}
        keyNames(0) = "ShortcutId"
        grid.DataKeyNames = keyNames
        grid.CssClass = "tab"
        grid.Width = New Unit(100.0R, UnitType.Percentage)
        __BuildControl__control2(grid.Columns)
        RemoveHandler grid.RowDataBound, AddressOf MyBase.menuOperation_RowDataBound
        AddHandler grid.RowDataBound, AddressOf MyBase.menuOperation_RowDataBound
        RemoveHandler grid.RowCommand, AddressOf MyBase.ShortcutGrid_RowCommand
        AddHandler grid.RowCommand, AddressOf MyBase.ShortcutGrid_RowCommand
        RemoveHandler grid.RowCreated, AddressOf MyBase.ShortcutGrid_RowCreated
        AddHandler grid.RowCreated, AddressOf MyBase.ShortcutGrid_RowCreated
        Return grid
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent4(ByVal ctrl As Control)
        Dim grid As GridView = __BuildControlShortcutGrid()
        Dim accessor As IParserAccessor = ctrl
        accessor.AddParsedSubObject(grid)
        ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent4))
    End Sub

    Private Sub __RenderContent4(ByVal writer As HtmlTextWriter, ByVal parameterContainer As Control)
        writer.Write(vbCrLf & "    ")
        parameterContainer.Controls(0).RenderControl(writer)
        writer.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "        function checkFan(obj) {" & vbCrLf & "            var table = document.getElementById(""")
        writer.Write(Me.ShortcutGrid.ClientID)
        writer.Write(""");" & vbCrLf & "            if (table == null) return;" & vbCrLf & "            $(table).find(""input[type='checkbox']"").each(function() {" & vbCrLf & vbCrLf & "                $(this).attr(""checked"", $(obj).attr(""checked""));" & vbCrLf & "            });" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControloperationPage() As Global.Wuqi.Webdiyer.AspNetPager
        Dim pager As New Global.Wuqi.Webdiyer.AspNetPager()
        Me.operationPage = pager
        pager.TemplateControl = Me
        pager.ApplyStyleSheetSkin(Me)
        pager.ID = "operationPage"
        pager.UrlPaging = True
        Dim accessor As IParserAccessor = pager
        accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        RemoveHandler pager.PageChanging, AddressOf MyBase.operationPage_PageChanging
        AddHandler pager.PageChanging, AddressOf MyBase.operationPage_PageChanging
        Return pager
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent5(ByVal ctrl As Control)
        Dim accessor As IParserAccessor = ctrl
        accessor.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim pager As Global.Wuqi.Webdiyer.AspNetPager = __BuildControloperationPage()
        accessor.AddParsedSubObject(pager)
        accessor.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal ctrl As admin_menu_proprtyshortcut_aspx)
        ctrl.MasterPageFile = "../list.master"
        ctrl.Title = "后台个人快捷方式管理"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("seahchbox", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        MyBase.AddContentTemplate("menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent3)))
        MyBase.AddContentTemplate("contentlist", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent4)))
        MyBase.AddContentTemplate("pages", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent5)))
        Dim accessor As IParserAccessor = ctrl
        accessor.AddParsedSubObject(New LiteralControl(vbCrLf))
        accessor.AddParsedSubObject(New LiteralControl(vbCrLf))
        accessor.AddParsedSubObject(New LiteralControl(vbCrLf))
        accessor.AddParsedSubObject(New LiteralControl(vbCrLf))
        accessor.AddParsedSubObject(New LiteralControl(vbCrLf))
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
        Return 886103627
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
