Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_personalizedform_schemalist_aspx
    Inherits Global.Tordevik.Web.Manage.PersonalizedForm.schemalist
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/PersonalizedForm/schemalist.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/PersonalizedForm/schemalist.aspx"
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
    '''自动生成的属性。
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
    '''自动生成的属性。
    '''</remarks>
    Protected Shadows ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.ServiceReference
        Dim reference As New System.Web.UI.ServiceReference()
        reference.Path = "../service/personalizedform.asmx"
        reference.InlineScript = True
        Return reference
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.ServiceReferenceCollection)
        Dim reference As System.Web.UI.ServiceReference = __BuildControl__control3()
        __ctrl.Add(reference)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlScriptManagerProxy1() As System.Web.UI.ScriptManagerProxy
        Dim proxy As New System.Web.UI.ScriptManagerProxy()
        ScriptManagerProxy1 = proxy
        proxy.TemplateControl = Me
        proxy.ID = "ScriptManagerProxy1"
        __BuildControl__control2(proxy.Services)
        Return proxy
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt; <a href=""schemalist.aspx"">" & vbCrLf & "        自定义表单管理</a>" & vbCrLf & "    "))
        Dim proxy As System.Web.UI.ScriptManagerProxy = __BuildControlScriptManagerProxy1()
        parser.AddParsedSubObject(proxy)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSearch() As System.Web.UI.WebControls.TextBox
        Dim textBox As New System.Web.UI.WebControls.TextBox()
        txtSearch = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtSearch"
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSearch() As System.Web.UI.WebControls.Button
        Dim button As New System.Web.UI.WebControls.Button()
        btnSearch = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnSearch"
        button.Text = "搜 索"
        RemoveHandler button.Click, AddressOf MyBase.btnSearch_Click
        AddHandler button.Click, AddressOf MyBase.btnSearch_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div class=""m_contentSearch"">" & vbCrLf & "        <div class=""subject"">" & vbCrLf & "            <a href=""#"" class=""searchBtnFoldUp""></a>" & vbCrLf & "        </div>" & vbCrLf & "        <div class=""content"">" & vbCrLf & "            表单名称："))
        Dim textBox As System.Web.UI.WebControls.TextBox = __BuildControltxtSearch()
        parser.AddParsedSubObject(textBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim button As System.Web.UI.WebControls.Button = __BuildControlbtnSearch()
        parser.AddParsedSubObject(button)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllinkSchemaAdd() As System.Web.UI.HtmlControls.HtmlAnchor
        Dim anchor As New System.Web.UI.HtmlControls.HtmlAnchor()
        linkSchemaAdd = anchor
        anchor.TemplateControl = Me
        anchor.HRef = "schemaadd.aspx"
        anchor.ID = "linkSchemaAdd"
        Dim parser As System.Web.UI.IParserAccessor = anchor
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("新增表单"))
        Return anchor
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnDelClass() As System.Web.UI.WebControls.LinkButton
        Dim linkButton As New System.Web.UI.WebControls.LinkButton()
        btnDelClass = linkButton
        linkButton.TemplateControl = Me
        linkButton.ApplyStyleSheetSkin(Me)
        linkButton.ID = "btnDelClass"
        linkButton.OnClientClick = "return window.confirm('确定要删除所选中的表吗？')"
        Dim parser As System.Web.UI.IParserAccessor = linkButton
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("删除表单"))
        RemoveHandler linkButton.Click, AddressOf MyBase.btnDelClass_Click
        AddHandler linkButton.Click, AddressOf MyBase.btnDelClass_Click
        Return linkButton
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent3(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""checkAll"">全选</label> ┊ "))
        Dim anchor As System.Web.UI.HtmlControls.HtmlAnchor = __BuildControllinkSchemaAdd()
        parser.AddParsedSubObject(anchor)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(" ┊" & vbCrLf & "    "))
        Dim linkButton As System.Web.UI.WebControls.LinkButton = __BuildControlbtnDelClass()
        parser.AddParsedSubObject(linkButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As System.Web.UI.WebControls.CheckBox
        Dim checkBox As New System.Web.UI.WebControls.CheckBox()
        checkBox.TemplateControl = Me
        checkBox.ApplyStyleSheetSkin(Me)
        checkBox.ID = "CheckBox1"
        Return checkBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim checkBox As System.Web.UI.WebControls.CheckBox = __BuildControl__control7()
        parser.AddParsedSubObject(checkBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.Width = New System.Web.UI.WebControls.Unit(30.0R, System.Web.UI.WebControls.UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.Width = New System.Web.UI.WebControls.Unit(40.0R, System.Web.UI.WebControls.UnitType.Pixel)
        __ctrl.CssClass = "head"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As System.Web.UI.WebControls.TemplateField
        Dim field As New System.Web.UI.WebControls.TemplateField()
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control6), Nothing)
        field.HeaderText = "选择"
        __BuildControl__control8(field.ItemStyle)
        __BuildControl__control9(field.HeaderStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As System.Web.UI.WebControls.Label
        Dim label As New System.Web.UI.WebControls.Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "labSchemaName"
        label.CssClass = "ContextMenuLabel"
        CType(label, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "display: block;")
        AddHandler label.DataBinding, AddressOf __DataBinding__control12
        Return label
    End Function

    Public Sub __DataBinding__control12(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.WebControls.Label = CType(sender, System.Web.UI.WebControls.Label)
        Dim Container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
        target.Text = System.Convert.ToString(MyBase.Eval("SchemaName"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As Global.AjaxControlToolkit.DropDownExtender
        Dim extender As New Global.AjaxControlToolkit.DropDownExtender()
        extender.TemplateControl = Me
        extender.ApplyStyleSheetSkin(Me)
        extender.ID = "DDE"
        extender.TargetControlID = "labSchemaName"
        extender.DropDownControlID = "DropPanel"
        Return extender
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As System.Web.UI.WebControls.HyperLink
        Dim link As New System.Web.UI.WebControls.HyperLink()
        link.ApplyStyleSheetSkin(Me)
        link.ID = "HyperLinkCall"
        link.CssClass = "ContextMenuItem"
        link.Text = "查看表单链接地址"
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As System.Web.UI.WebControls.HyperLink
        Dim link As New System.Web.UI.WebControls.HyperLink()
        link.ApplyStyleSheetSkin(Me)
        link.ID = "HyperLinkEmail"
        link.CssClass = "ContextMenuItem"
        link.Text = "用电子邮件发送此表单"
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As System.Web.UI.WebControls.HyperLink
        Dim link As New System.Web.UI.WebControls.HyperLink()
        link.ApplyStyleSheetSkin(Me)
        link.ID = "HyperLinkDataManage"
        link.CssClass = "ContextMenuItem"
        link.Text = "数据管理"
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As System.Web.UI.WebControls.HyperLink
        Dim link As New System.Web.UI.WebControls.HyperLink()
        link.ApplyStyleSheetSkin(Me)
        link.ID = "HyperLinkFieldManage"
        link.CssClass = "ContextMenuItem"
        link.Text = "字段管理"
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As System.Web.UI.WebControls.HyperLink
        Dim link As New System.Web.UI.WebControls.HyperLink()
        link.ApplyStyleSheetSkin(Me)
        link.ID = "HyperLinkEdit"
        link.CssClass = "ContextMenuItem"
        link.Text = "修改表单"
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As System.Web.UI.WebControls.LinkButton
        Dim linkButton As New System.Web.UI.WebControls.LinkButton()
        linkButton.ApplyStyleSheetSkin(Me)
        linkButton.CssClass = "ContextMenuItem"
        linkButton.ID = "delBtn"
        linkButton.CommandName = "deleteClass"
        linkButton.OnClientClick = "return window.confirm('确定要删除所选中的表单吗？')"
        Dim parser As System.Web.UI.IParserAccessor = linkButton
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("删除表单"))
        Return linkButton
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As System.Web.UI.WebControls.Panel
        Dim panel As New System.Web.UI.WebControls.Panel()
        panel.TemplateControl = Me
        panel.ApplyStyleSheetSkin(Me)
        panel.ID = "DropPanel"
        panel.CssClass = "ContextMenuPanel"
        CType(panel, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "display: none;" & vbCrLf & "                        text-align: left; visibility: hidden;")
        Dim parser As System.Web.UI.IParserAccessor = panel
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim linkCall As System.Web.UI.WebControls.HyperLink = __BuildControl__control15()
        parser.AddParsedSubObject(linkCall)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim linkEmail As System.Web.UI.WebControls.HyperLink = __BuildControl__control16()
        parser.AddParsedSubObject(linkEmail)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim linkDataManage As System.Web.UI.WebControls.HyperLink = __BuildControl__control17()
        parser.AddParsedSubObject(linkDataManage)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim linkFieldManage As System.Web.UI.WebControls.HyperLink = __BuildControl__control18()
        parser.AddParsedSubObject(linkFieldManage)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim linkEdit As System.Web.UI.WebControls.HyperLink = __BuildControl__control19()
        parser.AddParsedSubObject(linkEdit)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim deleteButton As System.Web.UI.WebControls.LinkButton = __BuildControl__control20()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Return panel
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim label As System.Web.UI.WebControls.Label = __BuildControl__control12()
        parser.AddParsedSubObject(label)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim extender As Global.AjaxControlToolkit.DropDownExtender = __BuildControl__control13()
        parser.AddParsedSubObject(extender)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim panel As System.Web.UI.WebControls.Panel = __BuildControl__control14()
        parser.AddParsedSubObject(panel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control21(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As System.Web.UI.WebControls.TemplateField
        Dim field As New System.Web.UI.WebControls.TemplateField()
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control11), Nothing)
        field.HeaderText = "表单名称"
        field.HeaderStyle.CssClass = "head"
        __BuildControl__control21(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control23(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As System.Web.UI.WebControls.BoundField
        Dim field As New System.Web.UI.WebControls.BoundField()
        field.DataField = "TableName"
        field.HeaderStyle.CssClass = "head"
        field.HeaderText = "表名"
        __BuildControl__control23(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As System.Web.UI.WebControls.HyperLink
        Dim link As New System.Web.UI.WebControls.HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "HyperLinkEdit1"
        link.Text = "修改"
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As System.Web.UI.WebControls.LinkButton
        Dim linkButton As New System.Web.UI.WebControls.LinkButton()
        linkButton.TemplateControl = Me
        linkButton.ApplyStyleSheetSkin(Me)
        linkButton.ID = "btnDeltwo"
        linkButton.CommandName = "deleteClass"
        linkButton.OnClientClick = "return window.confirm('您确定要删除所选中的表吗？')"
        Dim parser As System.Web.UI.IParserAccessor = linkButton
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("删除"))
        Return linkButton
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control25(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim link As System.Web.UI.WebControls.HyperLink = __BuildControl__control26()
        parser.AddParsedSubObject(link)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim linkButton As System.Web.UI.WebControls.LinkButton = __BuildControl__control27()
        parser.AddParsedSubObject(linkButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control28(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = ""
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control29(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.Width = New System.Web.UI.WebControls.Unit(150.0R, System.Web.UI.WebControls.UnitType.Pixel)
        __ctrl.CssClass = "head"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As System.Web.UI.WebControls.TemplateField
        Dim field As New System.Web.UI.WebControls.TemplateField()
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control25), Nothing)
        field.HeaderText = "操作"
        __BuildControl__control28(field.ItemStyle)
        __BuildControl__control29(field.HeaderStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As System.Web.UI.WebControls.DataControlFieldCollection)
        Dim selectField As System.Web.UI.WebControls.TemplateField = __BuildControl__control5()
        __ctrl.Add(selectField)
        Dim nameField As System.Web.UI.WebControls.TemplateField = __BuildControl__control10()
        __ctrl.Add(nameField)
        Dim tableField As System.Web.UI.WebControls.BoundField = __BuildControl__control22()
        __ctrl.Add(tableField)
        Dim operationField As System.Web.UI.WebControls.TemplateField = __BuildControl__control24()
        __ctrl.Add(operationField)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPersonalizedFormSchemaGrid() As System.Web.UI.WebControls.GridView
        Dim grid As New System.Web.UI.WebControls.GridView()
        PersonalizedFormSchemaGrid = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "PersonalizedFormSchemaGrid"
        grid.AutoGenerateColumns = False
        Dim keyNames As String() = New String(0) {}
        keyNames(0) = "SchemaId"
        grid.DataKeyNames = keyNames
        grid.CssClass = "tab"
        grid.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Percentage)
        __BuildControl__control4(grid.Columns)
        RemoveHandler grid.RowDataBound, AddressOf MyBase.menuOperation_RowDataBound
        AddHandler grid.RowDataBound, AddressOf MyBase.menuOperation_RowDataBound
        RemoveHandler grid.RowCommand, AddressOf MyBase.ShortcutGrid_RowCommand
        AddHandler grid.RowCommand, AddressOf MyBase.ShortcutGrid_RowCommand
        Return grid
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent4(ByVal __ctrl As System.Web.UI.Control)
        Dim grid As System.Web.UI.WebControls.GridView = __BuildControlPersonalizedFormSchemaGrid()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(grid)
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __RenderContent4))
    End Sub

    Private Sub __RenderContent4(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "        function checkFan() {" & vbCrLf & "            var table = $get(""")
        __w.Write(PersonalizedFormSchemaGrid.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 282875, 1167, False)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent5(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_personalizedform_schemalist_aspx)
        __ctrl.MasterPageFile = "../list.master"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("seahchbox", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
        MyBase.AddContentTemplate("menu", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent3)))
        MyBase.AddContentTemplate("contentlist", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent4)))
        MyBase.AddContentTemplate("pages", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent5)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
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
        Return 195791311
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
