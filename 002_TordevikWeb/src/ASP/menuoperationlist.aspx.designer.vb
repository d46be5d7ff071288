Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class admin_menu_menuoperationlist_aspx
    Inherits Tordevik.Web.Manage.Module.menuoperationlist
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Menu/menuoperationlist.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Menu/menuoperationlist.aspx"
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
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance 属性。
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControlmenuList() As HtmlAnchor
        Dim anchor As New HtmlAnchor()
        menuList = anchor
        anchor.TemplateControl = Me
        anchor.ID = "menuList"
        anchor.HRef = "#"
        Dim parser As IParserAccessor = anchor
        parser.AddParsedSubObject(New LiteralControl("菜单管理"))
        Return anchor
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlshowMenuName() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        showMenuName = span
        span.TemplateControl = Me
        span.ID = "showMenuName"
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim anchor As HtmlAnchor = __BuildControlmenuList()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(anchor)
        Dim span As HtmlGenericControl = __BuildControlshowMenuName()
        parser.AddParsedSubObject(span)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent1))
    End Sub

    Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "        //<![CDATA[" & vbCrLf & "        $(document).ready(function() {" & vbCrLf & "            $(""#")
        __w.Write(menuOperation.ClientID)
        __w.Write(" tr"").hover(function() {" & vbCrLf & "                $(this).css(""backgroundColor"", ""#ECF3F6"");" & vbCrLf & "            }," & vbCrLf & "    function() {" & vbCrLf & "        $(this).css(""backgroundColor"", """");" & vbCrLf & "    });" & vbCrLf & "        });" & vbCrLf & "        //]]>" & vbCrLf & "    </script>" & vbCrLf & vbCrLf & "    首页 &gt; ")
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(" &gt; 菜单" & ChrW(&H201C))
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(ChrW(&H201D) & "操作项管理" & vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnAdd() As LinkButton
        Dim button As New LinkButton()
        btnAdd = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnAdd"
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(New LiteralControl("新增操作项"))
        RemoveHandler button.Click, AddressOf MyBase.btnAdd_Click
        AddHandler button.Click, AddressOf MyBase.btnAdd_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnDelete() As LinkButton
        Dim button As New LinkButton()
        btnDelete = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnDelete"
        button.OnClientClick = "return getCheckNum()"
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(New LiteralControl("删除"))
        RemoveHandler button.Click, AddressOf MyBase.btnDelete_Click
        AddHandler button.Click, AddressOf MyBase.btnDelete_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHiddenFieldModuleGuid() As HiddenField
        Dim hidden As New HiddenField()
        HiddenFieldModuleGuid = hidden
        hidden.TemplateControl = Me
        hidden.ID = "HiddenFieldModuleGuid"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent3(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <input type=""checkbox"" id=""checkAll"" onclick=""checkFan(this);"" /><label for=""checkAll"">全选</label>" & vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim addButton As LinkButton = __BuildControlbtnAdd()
        parser.AddParsedSubObject(addButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim deleteButton As LinkButton = __BuildControlbtnDelete()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim hidden As HiddenField = __BuildControlHiddenFieldModuleGuid()
        parser.AddParsedSubObject(hidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBox1() As CheckBox
        Dim check As New CheckBox()
        check.TemplateControl = Me
        check.ApplyStyleSheetSkin(Me)
        check.ID = "CheckBox1"
        Return check
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHiddenFieldCode() As HiddenField
        Dim hidden As New HiddenField()
        hidden.TemplateControl = Me
        hidden.ID = "HiddenFieldCode"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlSelectTemplate(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim check As CheckBox = __BuildControlCheckBox1()
        parser.AddParsedSubObject(check)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim hidden As HiddenField = __BuildControlHiddenFieldCode()
        parser.AddParsedSubObject(hidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlSelectItemStyle(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlSelectHeaderStyle(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.CssClass = "head"
        __ctrl.Width = New Unit(50.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlSelectField() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlSelectTemplate), Nothing)
        field.HeaderText = "选择"
        __BuildControlSelectItemStyle(field.ItemStyle)
        __BuildControlSelectHeaderStyle(field.HeaderStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllabOperationName() As Literal
        Dim text As New Literal()
        text.TemplateControl = Me
        text.ID = "labOperationName"
        Return text
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlNameTemplate(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim text As Literal = __BuildControllabOperationName()
        parser.AddParsedSubObject(text)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlNameItemStyle(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlNameHeaderStyle(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.CssClass = "head"
        __ctrl.Width = New Unit(150.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlNameField() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlNameTemplate), Nothing)
        field.HeaderText = "操作类型名称"
        __BuildControlNameItemStyle(field.ItemStyle)
        __BuildControlNameHeaderStyle(field.HeaderStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllabDescription() As Literal
        Dim text As New Literal()
        text.TemplateControl = Me
        text.ID = "labDescription"
        Return text
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlDescriptionTemplate(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim text As Literal = __BuildControllabDescription()
        parser.AddParsedSubObject(text)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlDescriptionItemStyle(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlDescriptionHeaderStyle(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.CssClass = "head"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlDescriptionField() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlDescriptionTemplate), Nothing)
        field.HeaderText = "操作说明"
        __BuildControlDescriptionItemStyle(field.ItemStyle)
        __BuildControlDescriptionHeaderStyle(field.HeaderStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlCodeHeaderStyle(ByVal __ctrl As TableItemStyle)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlCodeItemStyle(ByVal __ctrl As TableItemStyle)
        __ctrl.Width = New Unit(150.0R, UnitType.Pixel)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlCodeField() As BoundField
        Dim field As New BoundField()
        field.DataField = "OperationCode"
        field.HeaderStyle.CssClass = "head"
        field.HeaderText = "权限标识符"
        __BuildControlCodeHeaderStyle(field.HeaderStyle)
        __BuildControlCodeItemStyle(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnEdit() As LinkButton
        Dim button As New LinkButton()
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnEdit"
        button.CommandName = "EditItem"
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(New LiteralControl("修改"))
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnDel() As LinkButton
        Dim button As New LinkButton()
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnDel"
        button.CommandName = "DelItem"
        button.OnClientClick = "return window.confirm('确定要删除所选中项目吗？')"
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(New LiteralControl("删除"))
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlActionTemplate(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim editButton As LinkButton = __BuildControlbtnEdit()
        parser.AddParsedSubObject(editButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim deleteButton As LinkButton = __BuildControlbtnDel()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlActionItemStyle(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = ""
        __ctrl.Width = New Unit(60.0R, UnitType.Pixel)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlActionHeaderStyle(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.CssClass = "head"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlActionField() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlActionTemplate), Nothing)
        field.HeaderText = "操作"
        __BuildControlActionItemStyle(field.ItemStyle)
        __BuildControlActionHeaderStyle(field.HeaderStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlColumns(ByVal __ctrl As DataControlFieldCollection)
        Dim selectField As TemplateField = __BuildControlSelectField()
        __ctrl.Add(selectField)
        Dim nameField As TemplateField = __BuildControlNameField()
        __ctrl.Add(nameField)
        Dim descriptionField As TemplateField = __BuildControlDescriptionField()
        __ctrl.Add(descriptionField)
        Dim codeField As BoundField = __BuildControlCodeField()
        __ctrl.Add(codeField)
        Dim actionField As TemplateField = __BuildControlActionField()
        __ctrl.Add(actionField)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlmenuOperation() As GridView
        Dim grid As New GridView()
        menuOperation = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "menuOperation"
        grid.AutoGenerateColumns = False
        Dim keyNames(0) As String
        keyNames(0) = "OperationId"
        grid.DataKeyNames = keyNames
        grid.CssClass = "tab"
        grid.Width = New Unit(100.0R, UnitType.Percentage)
        __BuildControlColumns(grid.Columns)
        RemoveHandler grid.RowCommand, AddressOf MyBase.menuOperation_RowCommand
        AddHandler grid.RowCommand, AddressOf MyBase.menuOperation_RowCommand
        RemoveHandler grid.RowDataBound, AddressOf MyBase.menuOperation_RowDataBound
        AddHandler grid.RowDataBound, AddressOf MyBase.menuOperation_RowDataBound
        Return grid
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlshowMsg() As Label
        Dim messageLabel As New Label()
        showMsg = messageLabel
        messageLabel.TemplateControl = Me
        messageLabel.ApplyStyleSheetSkin(Me)
        messageLabel.ID = "showMsg"
        messageLabel.ForeColor = System.Drawing.Color.Red
        Return messageLabel
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent4(ByVal __ctrl As Control)
        Dim grid As GridView = __BuildControlmenuOperation()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(grid)
        Dim messageLabel As Label = __BuildControlshowMsg()
        parser.AddParsedSubObject(messageLabel)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent4))
    End Sub

    Private Sub __RenderContent4(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "        function checkFan(obj) {" & vbCrLf & "            var table = $get(""")
        __w.Write(menuOperation.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 359719, 275, True)
        __w.Write(menuOperation.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 359994, 696, False)
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent5(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_menu_menuoperationlist_aspx)
        __ctrl.MasterPageFile = "../list.master"
        __ctrl.Title = "无标题页"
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
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -242177020
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
