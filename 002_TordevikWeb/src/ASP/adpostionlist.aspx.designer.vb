Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Public Class admin_advertisement_adpostionlist_aspx
    Inherits Global.Tordevik.Web.Manage.Advertisement.adpostionlist
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Advertisement/adpostionlist.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Advertisement/adpostionlist.aspx"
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
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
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
    Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt; 广告位管理" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtKey() As TextBox
        Dim textBox As New TextBox()
        txtKey = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtKey"
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSearch() As Button
        Dim button As New Button()
        btnSearch = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnSearch"
        button.Text = "查询"
        button.CssClass = "submit"
        RemoveHandler button.Click, AddressOf MyBase.btnSearch_Click
        AddHandler button.Click, AddressOf MyBase.btnSearch_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""m_contentSearch"">" & vbCrLf & "        <div class=""subject"">" & vbCrLf & "            <a href=""#"" class=""searchBtnFoldUp""></a>" & vbCrLf & "        </div>" & vbCrLf & "        <div class=""content"">" & vbCrLf & "            名称" & vbCrLf & "            "))
        Dim keyBox As TextBox = __BuildControltxtKey()
        parser.AddParsedSubObject(keyBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim searchButton As Button = __BuildControlbtnSearch()
        parser.AddParsedSubObject(searchButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlAdPostionAdd() As HtmlAnchor
        Dim anchor As New HtmlAnchor()
        AdPostionAdd = anchor
        anchor.TemplateControl = Me
        anchor.ID = "AdPostionAdd"
        anchor.HRef = "addadpostion.aspx?returnUrl=adpostionlist.aspx"
        Dim parser As IParserAccessor = anchor
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        新增"))
        Return anchor
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnDelete() As LinkButton
        Dim linkButton As New LinkButton()
        btnDelete = linkButton
        linkButton.TemplateControl = Me
        linkButton.ApplyStyleSheetSkin(Me)
        linkButton.ID = "btnDelete"
        linkButton.OnClientClick = "javascript:return confirm('确定要删除吗？');"
        Dim parser As IParserAccessor = linkButton
        parser.AddParsedSubObject(New LiteralControl("删除"))
        RemoveHandler linkButton.Click, AddressOf MyBase.btnDelete_Click
        AddHandler linkButton.Click, AddressOf MyBase.btnDelete_Click
        Return linkButton
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent3(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     <input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""checkAll"">全选</label>┊"))
        Dim addAnchor As HtmlAnchor = __BuildControlAdPostionAdd()
        parser.AddParsedSubObject(addAnchor)
        parser.AddParsedSubObject(New LiteralControl("┊" & vbCrLf & "    "))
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
        field.DataField = "PositionGuid"
        field.HeaderText = "编号"
        field.SortExpression = "PositionGuid"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As BoundField
        Dim field As New BoundField()
        field.DataField = "PositionName"
        field.HeaderText = "名称"
        field.SortExpression = "PositionName"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As Literal
        Dim literal As New Literal()
        literal.TemplateControl = Me
        literal.ID = "literalAdCount"
        Return literal
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim countLiteral As Literal = __BuildControl__control11()
        parser.AddParsedSubObject(countLiteral)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control12(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.Width = New Unit(60.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control10), Nothing)
        field.HeaderText = "广告数量"
        __BuildControl__control12(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As BoundField
        Dim field As New BoundField()
        field.DataField = "Comment"
        field.HeaderText = "备注"
        field.SortExpression = "Comment"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As HyperLink
        Dim link As New HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "hyperLinkJS"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("调用"))
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As HyperLink
        Dim link As New HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "hyperLinkUpdate"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("修改"))
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As LinkButton
        Dim linkButton As New LinkButton()
        linkButton.TemplateControl = Me
        linkButton.ApplyStyleSheetSkin(Me)
        linkButton.ID = "btnDel"
        linkButton.CommandName = "DelItem"
        linkButton.OnClientClick = "javascript:return confirm('确定要删除吗？');"
        Dim parser As IParserAccessor = linkButton
        parser.AddParsedSubObject(New LiteralControl("删除"))
        Return linkButton
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control15(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim jsLink As HyperLink = __BuildControl__control16()
        parser.AddParsedSubObject(jsLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim updateLink As HyperLink = __BuildControl__control17()
        parser.AddParsedSubObject(updateLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim delButton As LinkButton = __BuildControl__control18()
        parser.AddParsedSubObject(delButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control19(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.Width = New Unit(140.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control15), Nothing)
        field.HeaderText = "操作"
        __BuildControl__control19(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As DataControlFieldCollection)
        Dim selectField As TemplateField = __BuildControl__control3()
        __ctrl.Add(selectField)
        Dim guidField As BoundField = __BuildControl__control7()
        __ctrl.Add(guidField)
        Dim nameField As BoundField = __BuildControl__control8()
        __ctrl.Add(nameField)
        Dim countField As TemplateField = __BuildControl__control9()
        __ctrl.Add(countField)
        Dim commentField As BoundField = __BuildControl__control13()
        __ctrl.Add(commentField)
        Dim actionField As TemplateField = __BuildControl__control14()
        __ctrl.Add(actionField)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlgrdADPostion() As Global.Tordevik.Control.GridView
        Dim grid As New Global.Tordevik.Control.GridView()
        grdADPostion = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "grdADPostion"
        grid.AutoGenerateColumns = False
        Dim keyNames(0) As String
        keyNames(0) = "PositionGuid"
        grid.DataKeyNames = keyNames
        grid.CssClass = "tab"
        grid.HeaderStyle.CssClass = "head"
        grid.Width = New Unit(100.0R, UnitType.Percentage)
        __BuildControl__control2(grid.Columns)
        RemoveHandler grid.RowCommand, AddressOf MyBase.grdADPostion_RowCommand
        AddHandler grid.RowCommand, AddressOf MyBase.grdADPostion_RowCommand
        RemoveHandler grid.RowDataBound, AddressOf MyBase.grdADPostion_RowDataBound
        AddHandler grid.RowDataBound, AddressOf MyBase.grdADPostion_RowDataBound
        Return grid
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent4(ByVal __ctrl As Control)
        Dim grid As Global.Tordevik.Control.GridView = __BuildControlgrdADPostion()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(grid)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent4))
    End Sub

    Private Sub __RenderContent4(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & vbCrLf & "        function checkFan(obj) {" & vbCrLf & "             " & vbCrLf & "            var table = $get(""")
        __w.Write(grdADPostion.ClientID)
        __w.Write(""");" & vbCrLf & "            $(table).find(""input[type='checkbox']"").each(function() {" & vbCrLf & vbCrLf & "                $(this).attr(""checked"", $(obj).attr(""checked""));" & vbCrLf & "            });" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControladPostionPage() As Global.Wuqi.Webdiyer.AspNetPager
        Dim pager As New Global.Wuqi.Webdiyer.AspNetPager()
        adPostionPage = pager
        pager.TemplateControl = Me
        pager.ApplyStyleSheetSkin(Me)
        pager.ID = "adPostionPage"
        pager.UrlPaging = True
        pager.PageSize = 30
        Dim parser As IParserAccessor = pager
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        RemoveHandler pager.PageChanging, AddressOf MyBase.adPostionPage_PageChanging
        AddHandler pager.PageChanging, AddressOf MyBase.adPostionPage_PageChanging
        Return pager
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent5(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim pager As Global.Wuqi.Webdiyer.AspNetPager = __BuildControladPostionPage()
        parser.AddParsedSubObject(pager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_advertisement_adpostionlist_aspx)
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
        Return -1091464098
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
