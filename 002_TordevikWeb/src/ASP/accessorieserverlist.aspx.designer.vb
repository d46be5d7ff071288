Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class admin_accessorieserver_accessorieserverlist_aspx
    Inherits Global.Tordevik.Web.Manage.AccessoriesServer.serverlist
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/AccessorieServer/accessorieserverlist.aspx"
        If Not __initialized Then
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/AccessorieServer/accessorieserverlist.aspx"
            dependencies(1) = "~/admin/list.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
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

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent1))
    End Sub

    Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "        function checkFan(obj) {" & vbCrLf & "            var table = $get(""")
        __w.Write(grdAccessorieServers.ClientID)
        __w.Write(""");" & vbCrLf & "            $(table).find(""input[type='checkbox']"").each(function() {" & vbCrLf & vbCrLf & "                $(this).attr(""checked"", $(obj).attr(""checked""));" & vbCrLf & "            });" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf & "    首页 &gt;附件位置管理" & vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlAccessorieServerAdd() As HtmlAnchor
        Dim anchor As New HtmlAnchor()
        AccessorieServerAdd = anchor
        anchor.TemplateControl = Me
        anchor.ID = "AccessorieServerAdd"
        anchor.HRef = "addaccessorieserver.aspx?returnUrl=accessorieserverlist.aspx"
        Dim parser As IParserAccessor = anchor
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        新增位置"))
        Return anchor
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnDelete() As LinkButton
        Dim button As New LinkButton()
        btnDelete = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnDelete"
        button.OnClientClick = "javascript:return confirm('确定要删除吗？');"
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(New LiteralControl("删除位置"))
        RemoveHandler button.Click, AddressOf MyBase.btnDelete_Click
        AddHandler button.Click, AddressOf MyBase.btnDelete_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent3(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <input type=""checkbox"" id=""checkAll"" onclick=""checkFan(this);"" /><label for=""checkAll"">全选</label>" & vbCrLf & "    ┊ "))
        Dim addAnchor As HtmlAnchor = __BuildControlAccessorieServerAdd()
        parser.AddParsedSubObject(addAnchor)
        parser.AddParsedSubObject(New LiteralControl(" ┊" & vbCrLf & "    "))
        Dim deleteButton As LinkButton = __BuildControlbtnDelete()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As CheckBox
        Dim checkBox As New CheckBox()
        checkBox.TemplateControl = Me
        checkBox.ApplyStyleSheetSkin(Me)
        checkBox.ID = "CheckBox1"
        Return checkBox
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim checkBox As CheckBox = __BuildControl__control5()
        parser.AddParsedSubObject(checkBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.Width = New Unit(30.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control4), Nothing)
        field.HeaderText = "选择"
        __BuildControl__control6(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As BoundField
        Dim field As New BoundField()
        field.DataField = "ServerId"
        field.HeaderText = "编号"
        field.SortExpression = "ServerId"
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
        field.ItemStyle.Width = New Unit(40.0R, UnitType.Pixel)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As HyperLink
        Dim link As New HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "hyperLinkNameLinkUpdate"
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim link As HyperLink = __BuildControl__control10()
        parser.AddParsedSubObject(link)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9), Nothing)
        field.HeaderText = "附件位置"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As BoundField
        Dim field As New BoundField()
        field.DataField = "ServerUrl"
        field.HeaderText = "虚拟路径"
        field.SortExpression = "ServerUrl"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As BoundField
        Dim field As New BoundField()
        field.DataField = "PhysicalPath"
        field.HeaderText = "物理路径"
        field.SortExpression = "PhysicalPath"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As Literal
        Dim literal As New Literal()
        literal.TemplateControl = Me
        literal.ID = "LiteralIsDefault"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim literal As Literal = __BuildControl__control15()
        parser.AddParsedSubObject(literal)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.Width = New Unit(100.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control14), Nothing)
        field.HeaderText = "是否默认"
        __BuildControl__control16(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As HyperLink
        Dim link As New HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "hyperLinkUpdate"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("修改"))
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As LinkButton
        Dim button As New LinkButton()
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnDel"
        button.CommandName = "DelItem"
        button.OnClientClick = "javascript:return confirm('确定要删除吗？');"
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(New LiteralControl("删除"))
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control18(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim updateLink As HyperLink = __BuildControl__control19()
        parser.AddParsedSubObject(updateLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim deleteButton As LinkButton = __BuildControl__control20()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control21(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.Width = New Unit(80.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control18), Nothing)
        field.HeaderText = "操作"
        __BuildControl__control21(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As DataControlFieldCollection)
        Dim selectField As TemplateField = __BuildControl__control3()
        __ctrl.Add(selectField)
        Dim idField As BoundField = __BuildControl__control7()
        __ctrl.Add(idField)
        Dim nameField As TemplateField = __BuildControl__control8()
        __ctrl.Add(nameField)
        Dim urlField As BoundField = __BuildControl__control11()
        __ctrl.Add(urlField)
        Dim pathField As BoundField = __BuildControl__control12()
        __ctrl.Add(pathField)
        Dim defaultField As TemplateField = __BuildControl__control13()
        __ctrl.Add(defaultField)
        Dim actionField As TemplateField = __BuildControl__control17()
        __ctrl.Add(actionField)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlgrdAccessorieServers() As Global.Tordevik.Control.GridView
        Dim grid As New Global.Tordevik.Control.GridView()
        grdAccessorieServers = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "grdAccessorieServers"
        grid.AutoGenerateColumns = False
        Dim keyNames(0) As String
        keyNames(0) = "ServerId"
        grid.DataKeyNames = keyNames
        grid.CssClass = "tab"
        grid.HeaderStyle.CssClass = "head"
        grid.Width = New Unit(100.0R, UnitType.Percentage)
        __BuildControl__control2(grid.Columns)
        RemoveHandler grid.RowCommand, AddressOf MyBase.grdAccessorieServers_RowCommand
        AddHandler grid.RowCommand, AddressOf MyBase.grdAccessorieServers_RowCommand
        RemoveHandler grid.RowDataBound, AddressOf MyBase.grdAccessorieServers_RowDataBound
        AddHandler grid.RowDataBound, AddressOf MyBase.grdAccessorieServers_RowDataBound
        Return grid
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent4(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim grid As Global.Tordevik.Control.GridView = __BuildControlgrdAccessorieServers()
        parser.AddParsedSubObject(grid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent5(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_accessorieserver_accessorieserverlist_aspx)
        __ctrl.MasterPageFile = "../list.master"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("seahchbox", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        MyBase.AddContentTemplate("menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent3)))
        MyBase.AddContentTemplate("contentlist", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent4)))
        MyBase.AddContentTemplate("pages", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent5)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1151249160
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
