Imports Tordevik.Web
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports AjaxControlToolkit

Namespace Global.ASP
Public Class admin_personalizedform_itemlist_aspx
    Inherits Tordevik.Web.Manage.PersonalizedForm.itemlist
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/admin/PersonalizedForm/itemlist.aspx"
        If Not __initialized Then
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/PersonalizedForm/itemlist.aspx"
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
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControlshowSchemaName() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        showSchemaName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "showSchemaName"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "首页 &gt; <a href=""schemalist.aspx"">自定义表单管理</a>  &gt; " & vbCrLf & "        字段管理 &gt; "))
        Dim schemaName As HtmlGenericControl = __BuildControlshowSchemaName()
        parser.AddParsedSubObject(schemaName)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSearch() As TextBox
        Dim ctrl As New TextBox()
        txtSearch = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtSearch"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSearch() As Button
        Dim ctrl As New Button()
        btnSearch = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSearch"
        ctrl.Text = "搜 索"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnSearch_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnSearch_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""m_contentSearch"">" & vbCrLf & "        <div class=""subject"">" & vbCrLf & "            <a href=""#"" class=""searchBtnFoldUp""></a>" & vbCrLf & "        </div>" & vbCrLf & "        <div class=""content"">" & vbCrLf & "            字段名称："))
        Dim searchBox As TextBox = __BuildControltxtSearch()
        parser.AddParsedSubObject(searchBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim searchButton As Button = __BuildControlbtnSearch()
        parser.AddParsedSubObject(searchButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControllinkItemAdd() As HtmlAnchor
        Dim ctrl As New HtmlAnchor()
        linkItemAdd = ctrl
        ctrl.TemplateControl = Me
        ctrl.HRef = "#"
        ctrl.ID = "linkItemAdd"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("新增字段"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnDelClass() As LinkButton
        Dim ctrl As New LinkButton()
        btnDelClass = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnDelClass"
        ctrl.OnClientClick = "return window.confirm('确定要删除所选中的字段吗？')"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("删除字段"))
        RemoveHandler ctrl.Click, AddressOf MyBase.btnDelClass_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnDelClass_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent3(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""checkAll"">全选</label> ┊" & vbCrLf & "    "))
        Dim addLink As HtmlAnchor = __BuildControllinkItemAdd()
        parser.AddParsedSubObject(addLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     ┊ " & vbCrLf & "    "))
        Dim deleteButton As LinkButton = __BuildControlbtnDelClass()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As CheckBox
        Dim ctrl As New CheckBox()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "CheckBox1"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim selectBox As CheckBox = __BuildControl__control5()
        parser.AddParsedSubObject(selectBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(__ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.Width = New Unit(30.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(__ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.Width = New Unit(40.0R, UnitType.Pixel)
        __ctrl.CssClass = "head"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control4), Nothing)
        field.HeaderText = "选择"
        __BuildControl__control6(field.ItemStyle)
        __BuildControl__control7(field.HeaderStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As Label
        Dim ctrl As New Label()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "labSchemaName"
        ctrl.CssClass = "ContextMenuLabel"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: block;")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control10
        Return ctrl
    End Function

    Public Sub __DataBinding__control10(sender As Object, e As EventArgs)
        Dim target As Label = CType(sender, Label)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.Text = Convert.ToString(MyBase.Eval("FieldName"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As DropDownExtender
        Dim ctrl As New DropDownExtender()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "DDE"
        ctrl.TargetControlID = "labSchemaName"
        ctrl.DropDownControlID = "DropPanel"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, "&fieldName=")
        ctrl.SetStaticString(1, "&returnUrl=formlist.aspx'"">" & vbCrLf & "                        修改</a>" & vbCrLf & "                        ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control13
        Return ctrl
    End Function

    Public Sub __DataBind__control13(sender As Object, e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.SetDataBoundString(0, Convert.ToString(MyBase.Eval("FieldName"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As LinkButton
        Dim ctrl As New LinkButton()
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.CssClass = "ContextMenuItem"
        ctrl.ID = "delBtn"
        ctrl.CommandName = "deleteClass"
        ctrl.OnClientClick = "return window.confirm('确定要删除所选中的表单吗？')"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("删除"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As Panel
        Dim ctrl As New Panel()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "DropPanel"
        ctrl.CssClass = "ContextMenuPanel"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;" & vbCrLf & "                        text-align: left; visibility: hidden;")
        Dim editLink As DataBoundLiteralControl = __BuildControl__control13()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(editLink)
        Dim deleteButton As LinkButton = __BuildControl__control14()
        parser.AddParsedSubObject(deleteButton)
        ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control12))
        Return ctrl
    End Function

    Private Sub __Render__control12(__w As HtmlTextWriter, parameterContainer As Control)
        __w.Write(vbCrLf & "                        <a ")
        __w.Write(If(Not checkItemManage, "disabled='disabled'", ""))
        __w.Write(" class=""ContextMenuItem"" href=""#"" onclick=""if('")
        __w.Write(checkItemManage)
        __w.Write("' == 'True')window.location.href='itemedit.aspx?schemaId=")
        __w.Write(MyBase.GetInt("schemaId", 0))
        parameterContainer.Controls(0).RenderControl(__w)
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                        ")
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim nameLabel As Label = __BuildControl__control10()
        parser.AddParsedSubObject(nameLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim extender As DropDownExtender = __BuildControl__control11()
        parser.AddParsedSubObject(extender)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim dropPanel As Panel = __BuildControl__control12()
        parser.AddParsedSubObject(dropPanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control15(__ctrl As TableItemStyle)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(__ctrl As TableItemStyle)
        __ctrl.Width = New Unit(150.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9), Nothing)
        field.HeaderText = "字段名称"
        field.HeaderStyle.CssClass = "head"
        __BuildControl__control15(field.ItemStyle)
        __BuildControl__control16(field.HeaderStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control18(__ctrl As TableItemStyle)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control19(__ctrl As TableItemStyle)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As BoundField
        Dim field As New BoundField()
        field.DataField = "FieldLabel"
        field.HeaderStyle.CssClass = "head"
        field.HeaderText = "显示名称"
        __BuildControl__control18(field.HeaderStyle)
        __BuildControl__control19(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control21(__ctrl As TableItemStyle)
        __ctrl.Width = New Unit(50.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control22(__ctrl As TableItemStyle)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As BoundField
        Dim field As New BoundField()
        field.DataField = "Size"
        field.HeaderStyle.CssClass = "head"
        field.HeaderText = "长度"
        __BuildControl__control21(field.HeaderStyle)
        __BuildControl__control22(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control24(__ctrl As TableItemStyle)
        __ctrl.Width = New Unit(80.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control25(__ctrl As TableItemStyle)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As BoundField
        Dim field As New BoundField()
        field.DataField = "FieldType"
        field.HeaderStyle.CssClass = "head"
        field.HeaderText = "类型"
        __BuildControl__control24(field.HeaderStyle)
        __BuildControl__control25(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control27(__ctrl As TableItemStyle)
        __ctrl.Width = New Unit(50.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control28(__ctrl As TableItemStyle)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As BoundField
        Dim field As New BoundField()
        field.DataField = "DefaultValue"
        field.HeaderStyle.CssClass = "head"
        field.HeaderText = "默认值"
        __BuildControl__control27(field.HeaderStyle)
        __BuildControl__control28(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.SetStaticString(0, "&fieldName=")
        ctrl.SetStaticString(1, "&returnUrl=formlist.aspx'"">" & vbCrLf & "                        修改</a>" & vbCrLf & "                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control32
        Return ctrl
    End Function

    Public Sub __DataBind__control32(sender As Object, e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.SetDataBoundString(0, Convert.ToString(MyBase.Eval("FieldName"), CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As LinkButton
        Dim ctrl As New LinkButton()
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnDeltwo"
        ctrl.CommandName = "deleteClass"
        ctrl.OnClientClick = "return window.confirm('您确定要删除所选中的表单吗？')"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("删除"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As Panel
        Dim ctrl As New Panel()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "showOptionPanel"
        Dim editLink As DataBoundLiteralControl = __BuildControl__control32()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(editLink)
        Dim deleteButton As LinkButton = __BuildControl__control33()
        parser.AddParsedSubObject(deleteButton)
        ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control31))
        Return ctrl
    End Function

    Private Sub __Render__control31(__w As HtmlTextWriter, parameterContainer As Control)
        __w.Write(vbCrLf & "                    <a ")
        __w.Write(If(Not checkItemManage, "disabled='disabled'", ""))
        __w.Write(" href=""#"" onclick=""if('")
        __w.Write(checkItemManage)
        __w.Write("' == 'True')window.location.href='itemedit.aspx?schemaId=")
        __w.Write(MyBase.GetInt("schemaId", 0))
        parameterContainer.Controls(0).RenderControl(__w)
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control30(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Dim optionPanel As Panel = __BuildControl__control31()
        parser.AddParsedSubObject(optionPanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control34(__ctrl As TableItemStyle)
        __ctrl.CssClass = ""
        __ctrl.HorizontalAlign = HorizontalAlign.Center
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control35(__ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.Width = New Unit(100.0R, UnitType.Pixel)
        __ctrl.CssClass = "head"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control30), Nothing)
        field.HeaderText = "操作"
        __BuildControl__control34(field.ItemStyle)
        __BuildControl__control35(field.HeaderStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(__ctrl As DataControlFieldCollection)
        Dim selectField As TemplateField = __BuildControl__control3()
        __ctrl.Add(selectField)
        Dim nameField As TemplateField = __BuildControl__control8()
        __ctrl.Add(nameField)
        Dim labelField As BoundField = __BuildControl__control17()
        __ctrl.Add(labelField)
        Dim sizeField As BoundField = __BuildControl__control20()
        __ctrl.Add(sizeField)
        Dim typeField As BoundField = __BuildControl__control23()
        __ctrl.Add(typeField)
        Dim defaultField As BoundField = __BuildControl__control26()
        __ctrl.Add(defaultField)
        Dim operationField As TemplateField = __BuildControl__control29()
        __ctrl.Add(operationField)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlPersonalizedFormItemGrid() As GridView
        Dim ctrl As New GridView()
        PersonalizedFormItemGrid = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "PersonalizedFormItemGrid"
        ctrl.AutoGenerateColumns = False
        Dim keyNames(0) As String
        keyNames(0) = "FieldName"
        ctrl.DataKeyNames = keyNames
        ctrl.CssClass = "tab"
        ctrl.Width = New Unit(100.0R, UnitType.Percentage)
        __BuildControl__control2(ctrl.Columns)
        RemoveHandler ctrl.RowDataBound, AddressOf MyBase.menuOperation_RowDataBound
        AddHandler ctrl.RowDataBound, AddressOf MyBase.menuOperation_RowDataBound
        RemoveHandler ctrl.RowCommand, AddressOf MyBase.ShortcutGrid_RowCommand
        AddHandler ctrl.RowCommand, AddressOf MyBase.ShortcutGrid_RowCommand
        RemoveHandler ctrl.RowCreated, AddressOf MyBase.ShortcutGrid_RowCreated
        AddHandler ctrl.RowCreated, AddressOf MyBase.ShortcutGrid_RowCreated
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent4(__ctrl As Control)
        Dim grid As GridView = __BuildControlPersonalizedFormItemGrid()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(grid)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent4))
    End Sub

    Private Sub __RenderContent4(__w As HtmlTextWriter, parameterContainer As Control)
        __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "        function checkFan(obj) {" & vbCrLf & "            var table = $get(""")
        __w.Write(PersonalizedFormItemGrid.ClientID)
        __w.Write(""");" & vbCrLf & "            if (table == null) return;" & vbCrLf & "            $(table).find(""input[type='checkbox']"").each(function() {" & vbCrLf & vbCrLf & "                $(this).attr(""checked"", $(obj).attr(""checked""));" & vbCrLf & "            });" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf & "    ")
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent5(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(__ctrl As admin_personalizedform_itemlist_aspx)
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
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1063651779
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
