Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_special_specialcontentlist_aspx
    Inherits Global.Tordevik.Web.Manage.Special.specialcontentlist
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Special/specialcontentlist.aspx"
        If Not admin_special_specialcontentlist_aspx.__initialized Then
            admin_special_specialcontentlist_aspx.__stringResource = MyBase.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Special/specialcontentlist.aspx"
            dependencies(1) = "~/admin/list.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            admin_special_specialcontentlist_aspx.__fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            admin_special_specialcontentlist_aspx.__initialized = True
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

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control3() As System.Web.UI.ServiceReference
        Dim reference As System.Web.UI.ServiceReference = New System.Web.UI.ServiceReference()
        reference.Path = "../service/special.asmx"
        Return reference
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.ServiceReferenceCollection)
        Dim reference As System.Web.UI.ServiceReference = Me.__BuildControl__control3()
        __ctrl.Add(reference)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlScriptManagerProxy1() As System.Web.UI.ScriptManagerProxy
        Dim proxy As System.Web.UI.ScriptManagerProxy = New System.Web.UI.ScriptManagerProxy()
        Me.ScriptManagerProxy1 = proxy
        proxy.TemplateControl = Me
        proxy.ID = "ScriptManagerProxy1"
        Me.__BuildControl__control2(proxy.Services)
        Return proxy
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlshowSpecialName() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim span As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        Me.showSpecialName = span
        span.TemplateControl = Me
        span.ID = "showSpecialName"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim proxy As System.Web.UI.ScriptManagerProxy = Me.__BuildControlScriptManagerProxy1()
        parser.AddParsedSubObject(proxy)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt; <a href=""speciallist.aspx"">" & vbCrLf & "        专题管理</a>  &gt; "))
        Dim nameSpan As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControlshowSpecialName()
        parser.AddParsedSubObject(nameSpan)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("&gt; 专题内容管理" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControltxtSearch() As System.Web.UI.WebControls.TextBox
        Dim textBox As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        Me.txtSearch = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtSearch"
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlbtnSearch() As System.Web.UI.WebControls.Button
        Dim button As System.Web.UI.WebControls.Button = New System.Web.UI.WebControls.Button()
        Me.btnSearch = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnSearch"
        button.Text = "搜 索"
        RemoveHandler button.Click, AddressOf MyBase.btnSearch_Click
        AddHandler button.Click, AddressOf MyBase.btnSearch_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div class=""m_contentSearch"">" & vbCrLf & "        <div class=""subject"">" & vbCrLf & "            <a href=""#"" class=""searchBtnFoldUp""></a>" & vbCrLf & "        </div>" & vbCrLf & "        <div class=""content"">" & vbCrLf & "            专题名称："))
        Dim textBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtSearch()
        parser.AddParsedSubObject(textBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim button As System.Web.UI.WebControls.Button = Me.__BuildControlbtnSearch()
        parser.AddParsedSubObject(button)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControllinMoveAll() As System.Web.UI.WebControls.LinkButton
        Dim link As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
        Me.linMoveAll = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "linMoveAll"
        link.OnClientClick = "return confirm('您确定要删除此专题的所有内容吗？');"
        Dim parser As System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("删除专题所有内容"))
        RemoveHandler link.Click, AddressOf MyBase.linMoveAll_Click
        AddHandler link.Click, AddressOf MyBase.linMoveAll_Click
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control5() As System.Web.UI.WebControls.ListItem
        Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
        item.Text = "添加内容"
        item.Value = ""
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control4(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
        Dim item As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control5()
        __ctrl.Add(item)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControldropChangeNews() As System.Web.UI.WebControls.DropDownList
        Dim dropDown As System.Web.UI.WebControls.DropDownList = New System.Web.UI.WebControls.DropDownList()
        Me.dropChangeNews = dropDown
        dropDown.TemplateControl = Me
        dropDown.ApplyStyleSheetSkin(Me)
        dropDown.ID = "dropChangeNews"
        CType(dropDown, System.Web.UI.IAttributeAccessor).SetAttribute("onchange", "changeNewsModule(this)")
        Me.__BuildControl__control4(dropDown.Items)
        Return dropDown
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlContent3(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <input type=""checkbox"" id=""checkAll"" onclick=""checkFan(this);"" /><label for=""checkAll"">全选</label>" & vbCrLf & "    ┊ <a href=""javascript:del();"">删除内容</a> ┊" & vbCrLf & "    "))
        Dim link As System.Web.UI.WebControls.LinkButton = Me.__BuildControllinMoveAll()
        parser.AddParsedSubObject(link)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    ┊" & vbCrLf & "    "))
        Dim dropDown As System.Web.UI.WebControls.DropDownList = Me.__BuildControldropChangeNews()
        parser.AddParsedSubObject(dropDown)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlhiddenSpecialId() As System.Web.UI.WebControls.HiddenField
        Dim hidden As System.Web.UI.WebControls.HiddenField = New System.Web.UI.WebControls.HiddenField()
        Me.hiddenSpecialId = hidden
        hidden.TemplateControl = Me
        hidden.ID = "hiddenSpecialId"
        Return hidden
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control9() As System.Web.UI.DataBoundLiteralControl
        Dim literal As System.Web.UI.DataBoundLiteralControl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        literal.TemplateControl = Me
        literal.SetStaticString(0, vbCrLf & "                    <input type=""checkbox"" value=""")
        literal.SetStaticString(1, """ />" & vbCrLf & "                ")
        AddHandler literal.DataBinding, AddressOf Me.__DataBind__control9
        Return literal
    End Function

    Public Sub __DataBind__control9(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Dim Container As System.Web.UI.IDataItemContainer = CType(target.BindingContainer, System.Web.UI.IDataItemContainer)
        target.SetDataBoundString(0, System.Convert.ToString(MyBase.Eval("ID"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control8(ByVal __ctrl As System.Web.UI.Control)
        Dim literal As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control9()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(literal)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control10(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.Width = New System.Web.UI.WebControls.Unit(30.0, System.Web.UI.WebControls.UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control11(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.CssClass = "head"
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control7() As System.Web.UI.WebControls.TemplateField
        Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control8), Nothing)
        field.HeaderText = "选择"
        Me.__BuildControl__control10(field.ItemStyle)
        Me.__BuildControl__control11(field.HeaderStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control14() As System.Web.UI.WebControls.HyperLink
        Dim link As System.Web.UI.WebControls.HyperLink = New System.Web.UI.WebControls.HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "HyperLinkTitle"
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control13(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim link As System.Web.UI.WebControls.HyperLink = Me.__BuildControl__control14()
        parser.AddParsedSubObject(link)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control15(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control16(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.CssClass = "head"
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control12() As System.Web.UI.WebControls.TemplateField
        Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control13), Nothing)
        field.HeaderText = "标题"
        Me.__BuildControl__control15(field.ItemStyle)
        Me.__BuildControl__control16(field.HeaderStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control17() As System.Web.UI.WebControls.BoundField
        Dim field As System.Web.UI.WebControls.BoundField = New System.Web.UI.WebControls.BoundField()
        field.HeaderText = "权重"
        field.DataField = "ShowOrder"
        field.HeaderStyle.CssClass = "head"
        field.HeaderStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        field.ItemStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        field.ItemStyle.Width = New System.Web.UI.WebControls.Unit(50.0, System.Web.UI.WebControls.UnitType.Pixel)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control20() As System.Web.UI.WebControls.LinkButton
        Dim link As System.Web.UI.WebControls.LinkButton = New System.Web.UI.WebControls.LinkButton()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "btnDel"
        link.CommandName = "DelItem"
        link.OnClientClick = "return window.confirm('确定要删除吗');"
        Dim parser As System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("删除"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control19(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim link As System.Web.UI.WebControls.LinkButton = Me.__BuildControl__control20()
        parser.AddParsedSubObject(link)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control21(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.CssClass = ""
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.Width = New System.Web.UI.WebControls.Unit(80.0, System.Web.UI.WebControls.UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control22(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.CssClass = "head"
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControl__control18() As System.Web.UI.WebControls.TemplateField
        Dim field As System.Web.UI.WebControls.TemplateField = New System.Web.UI.WebControls.TemplateField()
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control19), Nothing)
        field.HeaderText = "操作"
        Me.__BuildControl__control21(field.ItemStyle)
        Me.__BuildControl__control22(field.HeaderStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControl__control6(ByVal __ctrl As System.Web.UI.WebControls.DataControlFieldCollection)
        Dim selectField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control7()
        __ctrl.Add(selectField)
        Dim titleField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control12()
        __ctrl.Add(titleField)
        Dim orderField As System.Web.UI.WebControls.BoundField = Me.__BuildControl__control17()
        __ctrl.Add(orderField)
        Dim actionField As System.Web.UI.WebControls.TemplateField = Me.__BuildControl__control18()
        __ctrl.Add(actionField)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlspecialList() As Global.Tordevik.Control.GridView
        Dim grid As Global.Tordevik.Control.GridView = New Global.Tordevik.Control.GridView()
        Me.specialList = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "specialList"
        grid.AutoGenerateColumns = False
        Dim keyNames(0) As String
        keyNames(0) = "ID"
        grid.DataKeyNames = keyNames
        grid.CssClass = "tab"
        grid.Width = New System.Web.UI.WebControls.Unit(100.0, System.Web.UI.WebControls.UnitType.Percentage)
        Me.__BuildControl__control6(grid.Columns)
        RemoveHandler grid.RowCommand, AddressOf MyBase.specialList_RowCommand
        AddHandler grid.RowCommand, AddressOf MyBase.specialList_RowCommand
        RemoveHandler grid.RowDataBound, AddressOf MyBase.specialList_RowDataBound
        AddHandler grid.RowDataBound, AddressOf MyBase.specialList_RowDataBound
        Return grid
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlContent4(ByVal __ctrl As System.Web.UI.Control)
        Dim hidden As System.Web.UI.WebControls.HiddenField = Me.__BuildControlhiddenSpecialId()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(hidden)
        Dim grid As Global.Tordevik.Control.GridView = Me.__BuildControlspecialList()
        parser.AddParsedSubObject(grid)
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderContent4))
    End Sub

    Private Sub __RenderContent4(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        __w.Write(vbCrLf & vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "        var modelId = 0;" & vbCrLf & "        function changeNewsModule(obj) {" & vbCrLf & vbCrLf & "            modelId = obj.value;" & vbCrLf & "            if (modelId == null || modelId == """")" & vbCrLf & "                return;" & vbCrLf & "            var specialId = $get(""")
        __w.Write(Me.hiddenSpecialId.ClientID)
        __w.Write(""").value;" & vbCrLf & "            selectModelContent(""加入专题内容"", ""recieveContent"", modelId, specialId);" & vbCrLf & "        }" & vbCrLf & "        function recieveContent(data) {" & vbCrLf & "            var specialId = $get(""")
        __w.Write(Me.hiddenSpecialId.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 295641, 1118, False)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "        function checkFan(obj) {" & vbCrLf & "            var table = $get(""")
        __w.Write(Me.specialList.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 296759, 321, False)
        __w.Write(Me.specialList.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 297080, 260, True)
        __w.Write(Me.hiddenSpecialId.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 297340, 549, False)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Function __BuildControlspecialPage() As Global.Wuqi.Webdiyer.AspNetPager
        Dim pager As Global.Wuqi.Webdiyer.AspNetPager = New Global.Wuqi.Webdiyer.AspNetPager()
        Me.specialPage = pager
        pager.TemplateControl = Me
        pager.ApplyStyleSheetSkin(Me)
        pager.ID = "specialPage"
        pager.UrlPaging = True
        Dim parser As System.Web.UI.IParserAccessor = pager
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        RemoveHandler pager.PageChanging, AddressOf MyBase.specialPage_PageChanging
        AddHandler pager.PageChanging, AddressOf MyBase.specialPage_PageChanging
        Return pager
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlContent5(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim pager As Global.Wuqi.Webdiyer.AspNetPager = Me.__BuildControlspecialPage()
        parser.AddParsedSubObject(pager)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_special_specialcontentlist_aspx)
        __ctrl.MasterPageFile = "../list.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("seahchbox", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        MyBase.AddContentTemplate("menu", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent3)))
        MyBase.AddContentTemplate("contentlist", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent4)))
        MyBase.AddContentTemplate("pages", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent5)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(admin_special_specialcontentlist_aspx.__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(admin_special_specialcontentlist_aspx.__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 2085788662
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
