' Builds the admin page that lists news authors. It shows a search box (a field selector, a
' keyword box and a button), a menu with select-all, add and bulk-delete, an author grid and a
' pager, each placed into a named region of the list master page. The constructor loads shared
' resource and file-dependency data once, and FrameworkInitialize then builds the control tree by
' registering one template per master region. ASP.NET runs those templates later to create the
' actual controls. Each build method stores its control in a base-class field and wires its events
' to base-class handlers, so search, delete and row logic live in the base class while this class
' only shapes markup and layout.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
''' <summary>
''' Serves ~/admin/News/newsauthorlist.aspx as an HTTP handler; IRequiresSessionState tells ASP.NET
''' to load session state before the page runs.
''' </summary>
Public Class admin_news_newsauthorlist_aspx
    Inherits Global.Tordevik.Web.Manage.News.newsauthorlist
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by every instance in the application domain; the first constructor sets it True so
    ''' later instances reuse the two objects below instead of reading them again.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds the resource read once in the constructor; FrameworkInitialize points each new
    ''' instance at it.
    ''' </summary>
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        ' Set first so relative paths such as "../list.master" and the link URLs resolve against
        ' the ~/admin/News/ folder.
        Me.AppRelativeVirtualPath = "~/admin/News/newsauthorlist.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            ' VB sizes arrays by upper bound, so dependencies(3) holds four entries: the page, two
            ' master files and the footer user control.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/News/newsauthorlist.aspx"
            dependencies(1) = "~/admin/list.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' The wrapped list is attached to every instance in FrameworkInitialize, so editing
            ' any of the four files invalidates the compiled page.
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            ' Casts the request's profile to the default profile type, so callers get typed access
            ' without casting Context.Profile themselves.
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' Fills the "navigator" region with a static breadcrumb line and no server controls.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;作者管理" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "作者笔名"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control4() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "真实名称"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control5() As ListItem
        Dim item As New ListItem()
        item.Value = "2"
        item.Text = "电子邮箱"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control6() As ListItem
        Dim item As New ListItem()
        item.Value = "3"
        item.Text = "备注"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
        ' The add order fixes the dropdown's positions and values: pen name "0", real name "1",
        ' email "2", remark "3". drpSearchType.SelectedValue is therefore always one of these four
        ' strings.
        Dim penNameItem As ListItem = Me.__BuildControl__control3()
        __ctrl.Add(penNameItem)
        Dim realNameItem As ListItem = Me.__BuildControl__control4()
        __ctrl.Add(realNameItem)
        Dim emailItem As ListItem = Me.__BuildControl__control5()
        __ctrl.Add(emailItem)
        Dim remarkItem As ListItem = Me.__BuildControl__control6()
        __ctrl.Add(remarkItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControldrpSearchType() As DropDownList
        Dim ctrl As New DropDownList()
        ' Assigned before configuration so the base-class field already refers to the live control
        ' that gets added to the page.
        drpSearchType = ctrl
        ctrl.TemplateControl = Me
        ' Applies the stylesheet theme's skin first, so the explicit properties set afterwards win
        ' over skin values.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpSearchType"
        Me.__BuildControl__control2(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtKey() As TextBox
        Dim ctrl As New TextBox()
        txtKey = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtKey"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnSearch() As Button
        Dim ctrl As New Button()
        btnSearch = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSearch"
        ctrl.Text = "查询"
        ctrl.CssClass = "submit"
        ' Removing before adding keeps exactly one subscription to the base-class click handler,
        ' even if this builder runs more than once for the same control.
        RemoveHandler ctrl.Click, AddressOf MyBase.btnSearch_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnSearch_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The "seahchbox" region wraps the dropdown, the keyword box and the button in a static
        ' fold-up search panel, interleaving literal markup between the three controls.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""m_contentSearch"">" & vbCrLf & "        <div class=""subject"">" & vbCrLf & "            <a href=""#"" class=""searchBtnFoldUp""></a>" & vbCrLf & "        </div>" & vbCrLf & "        <div class=""content"">" & vbCrLf & "            "))
        Dim searchType As DropDownList = Me.__BuildControldrpSearchType()
        parser.AddParsedSubObject(searchType)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            &nbsp;" & vbCrLf & "            "))
        Dim keyBox As TextBox = Me.__BuildControltxtKey()
        parser.AddParsedSubObject(keyBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim searchButton As Button = Me.__BuildControlbtnSearch()
        parser.AddParsedSubObject(searchButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllinkAdd() As HtmlAnchor
        Dim ctrl As New HtmlAnchor()
        linkAdd = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "linkAdd"
        ' The returnUrl query value lets the add page send the user back to this list after
        ' saving.
        ctrl.HRef = "addnewsauthor.aspx?returnUrl=newsauthorlist.aspx"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        新增"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnDelete() As LinkButton
        Dim ctrl As New LinkButton()
        btnDelete = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnDelete"
        ' If the user cancels the browser confirm, the script returns false, which stops the
        ' postback, so btnDelete_Click only runs after confirmation.
        ctrl.OnClientClick = "javascript:return confirm('确定要删除吗？');"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("删除"))
        RemoveHandler ctrl.Click, AddressOf MyBase.btnDelete_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnDelete_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent3(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The header checkbox calls checkFan, which is defined in the script that __RenderContent4
        ' writes after the grid.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     <input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""checkAll"">全选</label>┊"))
        Dim addLink As HtmlAnchor = Me.__BuildControllinkAdd()
        parser.AddParsedSubObject(addLink)
        parser.AddParsedSubObject(New LiteralControl("┊" & vbCrLf & "    "))
        Dim deleteButton As LinkButton = Me.__BuildControlbtnDelete()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control10() As CheckBox
        ' Every row gets a checkbox with the same ID "CheckBox1". Grid rows are naming containers,
        ' so their client IDs still differ, and row code can locate the box by this ID.
        Dim ctrl As New CheckBox()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "CheckBox1"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control9(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim selectBox As CheckBox = Me.__BuildControl__control10()
        parser.AddParsedSubObject(selectBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control11(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        ' Fixes the select column at 30 pixels, centered, so the checkbox column stays narrow
        ' regardless of grid width.
        __ctrl.Width = New Unit(30.0R, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control8() As TemplateField
        Dim field As New TemplateField()
        ' The bindable template builder calls __BuildControl__control9 once per data row, so each
        ' row gets its own fresh checkbox.
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control9), Nothing)
        field.HeaderText = "选择"
        Me.__BuildControl__control11(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control12() As BoundField
        Dim field As New BoundField()
        ' Binds the UserName column of the data source; the same name is used as the sort key.
        field.DataField = "UserName"
        field.HeaderText = "用户名"
        field.SortExpression = "UserName"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control13() As BoundField
        Dim field As New BoundField()
        field.DataField = "AuthorName"
        field.HeaderText = "笔名"
        field.SortExpression = "AuthorName"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control14() As BoundField
        Dim field As New BoundField()
        field.DataField = "RealName"
        field.HeaderText = "真实姓名"
        field.SortExpression = "RealName"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control15() As BoundField
        Dim field As New BoundField()
        field.DataField = "Mobile"
        field.HeaderText = "手机"
        field.SortExpression = "Mobile"
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Center
        ' Centers the mobile column and pins it at 100 pixels.
        field.ItemStyle.Width = New Unit(100.0R, UnitType.Pixel)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control18() As DataBoundLiteralControl
        ' Three static strings and two bound slots render interleaved as static0, bound0, static1,
        ' bound1, static2. For an email value E, that produces an anchor whose mailto target and
        ' visible text are both E.
        Dim ctrl As New DataBoundLiteralControl(3, 2)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                    <a href=""mailto:")
        ctrl.SetStaticString(1, """>")
        ctrl.SetStaticString(2, "</a> " & vbCrLf & "                ")
        ' The bound slots are empty until the row's DataBinding event fires this handler.
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control18
        Return ctrl
    End Function

    ''' <summary>
    ''' Fills both bound slots from the row's Email field. Convert.ToString turns a null or DBNull
    ''' value into an empty string, so a row without an email renders an empty mailto link instead
    ''' of failing.
    ''' </summary>
    Public Sub __DataBind__control18(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.SetDataBoundString(0, System.Convert.ToString(Me.Eval("Email"), System.Globalization.CultureInfo.CurrentCulture))
        target.SetDataBoundString(1, System.Convert.ToString(Me.Eval("Email"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control17(ByVal __ctrl As Control)
        Dim emailLiteral As DataBoundLiteralControl = Me.__BuildControl__control18()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(emailLiteral)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control19(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control16() As TemplateField
        Dim field As New TemplateField()
        ' The email column uses a template rather than a BoundField so the value can appear twice,
        ' inside the link target and as its text.
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control17), Nothing)
        field.HeaderText = "电子邮箱"
        Me.__BuildControl__control19(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control22() As HyperLink
        Dim ctrl As New HyperLink()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "hyperLinkEdit"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("修改"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control23() As LinkButton
        Dim ctrl As New LinkButton()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnDel"
        ' Clicking this link raises the grid's RowCommand with command name "DelItem", which
        ' reaches the base grdAuthor_RowCommand; there is no Click handler on the button itself.
        ctrl.CommandName = "DelItem"
        ctrl.OnClientClick = "javascript:return confirm('确定要删除吗？');"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("删除"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control21(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        ' The edit link is created here with only its ID and caption; no target address is set in
        ' this method.
        Dim editLink As HyperLink = Me.__BuildControl__control22()
        parser.AddParsedSubObject(editLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    " & vbCrLf & "                    "))
        Dim deleteButton As LinkButton = Me.__BuildControl__control23()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control24(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        ' Centers the action column holding the edit and delete links and fixes it at 80 pixels.
        __ctrl.Width = New Unit(80.0R, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control20() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control21), Nothing)
        field.HeaderText = "操作"
        Me.__BuildControl__control24(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control7(ByVal __ctrl As DataControlFieldCollection)
        ' The add order defines the grid's column order: select, user name, pen name, real name,
        ' mobile, email, actions.
        Dim selectField As TemplateField = Me.__BuildControl__control8()
        __ctrl.Add(selectField)
        Dim userNameField As BoundField = Me.__BuildControl__control12()
        __ctrl.Add(userNameField)
        Dim authorNameField As BoundField = Me.__BuildControl__control13()
        __ctrl.Add(authorNameField)
        Dim realNameField As BoundField = Me.__BuildControl__control14()
        __ctrl.Add(realNameField)
        Dim mobileField As BoundField = Me.__BuildControl__control15()
        __ctrl.Add(mobileField)
        Dim emailField As TemplateField = Me.__BuildControl__control16()
        __ctrl.Add(emailField)
        Dim actionField As TemplateField = Me.__BuildControl__control20()
        __ctrl.Add(actionField)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlgrdAuthor() As Global.Tordevik.Control.GridView
        Dim ctrl As New Global.Tordevik.Control.GridView()
        grdAuthor = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "grdAuthor"
        ' With auto-generation off, only the seven columns added below are shown, whatever fields
        ' the data source contains.
        ctrl.AutoGenerateColumns = False
        Dim keyNames(0) As String
        keyNames(0) = "authorId"
        ' Each bound row records its authorId value as the row's data key, keyed by this name.
        ctrl.DataKeyNames = keyNames
        ctrl.CssClass = "tab"
        ctrl.HeaderStyle.CssClass = "head"
        ctrl.Width = New Unit(100.0R, UnitType.Percentage)
        Me.__BuildControl__control7(ctrl.Columns)
        ' Row commands and per-row binding both go to base-class handlers, each subscribed exactly
        ' once by the remove-then-add pair.
        RemoveHandler ctrl.RowCommand, AddressOf MyBase.grdAuthor_RowCommand
        AddHandler ctrl.RowCommand, AddressOf MyBase.grdAuthor_RowCommand
        RemoveHandler ctrl.RowDataBound, AddressOf MyBase.grdAuthor_RowDataBound
        AddHandler ctrl.RowDataBound, AddressOf MyBase.grdAuthor_RowDataBound
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent4(ByVal __ctrl As Control)
        Dim authorGrid As Global.Tordevik.Control.GridView = Me.__BuildControlgrdAuthor()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(authorGrid)
        ' Replaces default child rendering with __RenderContent4, so the grid is output only
        ' through that method's explicit render call.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent4))
    End Sub

    Private Sub __RenderContent4(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "    ")
        ' Controls(0) is the grid, the only child added in __BuildControlContent4; adding other
        ' children before it would render the wrong control here.
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "   " & vbCrLf & "function checkFan(obj)" & vbCrLf & "     {" & vbCrLf & "        var table = $get(""")
        ' The grid's ClientID is read at render time, after naming containers are settled, so the
        ' script looks up the table's real id. checkFan then copies the header box's checked state
        ' to every checkbox inside that table, using the page's $get and $ helpers.
        __w.Write(grdAuthor.ClientID)
        __w.Write(""");" & vbCrLf & "        $(table).find(""input[type='checkbox']"").each(function() {" & vbCrLf & vbCrLf & "            $(this).attr(""checked"", $(obj).attr(""checked""));" & vbCrLf & "        });" & vbCrLf & "    }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlLogPage() As Global.Wuqi.Webdiyer.AspNetPager
        Dim ctrl As New Global.Wuqi.Webdiyer.AspNetPager()
        LogPage = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "LogPage"
        ' With UrlPaging on, the page number travels in the query string instead of a postback;
        ' each page holds 30 rows.
        ctrl.UrlPaging = True
        ctrl.PageSize = 30
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlContent5(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim pager As Global.Wuqi.Webdiyer.AspNetPager = Me.__BuildControlLogPage()
        parser.AddParsedSubObject(pager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As admin_news_newsauthorlist_aspx)
        ' Resolved against the page's ~/admin/News/ folder, this names ~/admin/list.master, the
        ' same file listed as a dependency in the constructor.
        __ctrl.MasterPageFile = "../list.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        ' Region names must match the master's placeholder IDs exactly, including the spelling
        ' "seahchbox"; a name with no matching placeholder leaves its content without a place to
        ' render.
        Me.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("seahchbox", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Me.AddContentTemplate("menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent3)))
        Me.AddContentTemplate("contentlist", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent4)))
        Me.AddContentTemplate("pages", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent5)))
        Dim parser As IParserAccessor = __ctrl
        ' These five literals are the line breaks between content blocks in the page source. They
        ' carry no markup.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        ' The base class runs first, then the instance is pointed at the shared resource loaded in
        ' the constructor, and only then are the control tree and file dependencies added.
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        ' Returns a fixed constant, so every instance of this page type reports the same hash.
        Return -1910666744
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Passes straight to the base page's pipeline, which runs the page lifecycle that calls
        ' FrameworkInitialize and the handlers wired above.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
