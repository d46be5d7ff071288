' Builds the admin page that lists the rows submitted to one personalized form, by assembling its
' control tree and connecting those controls to event handlers in the base page class.
' FrameworkInitialize calls __BuildControlTree, which sets the master page and registers five
' content templates. Each template builder creates its controls, stores them in base-class fields
' such as showTableName, grdNews and hiddenSchemaId, and adds them in a fixed order. Two templates
' also install render delegates that write markup around those children by index. The constructor
' fills the shared string-resource and file-dependency state once, and FrameworkInitialize hands
' that state to the base class on every request.
Imports Tordevik.Web
Imports System.IO
Imports Tordevik.SiteManage
Imports System.Web.UI.WebControls
Imports Tordevik.Web.UI

Namespace Global.ASP
''' <summary>
''' Page class for ~/admin/PersonalizedForm/datalist.aspx. Because it derives from the datalist base
''' class, the base handlers linkBtnClear_Click, grdNews_RowDataBound and dataListPage_PageChanging
''' receive events from controls built here. IRequiresSessionState makes the runtime load session
''' state for each request.
''' </summary>
Public Class admin_personalizedform_datalist_aspx
    Inherits Tordevik.Web.Manage.PersonalizedForm.datalist
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Set by the first construction, so the resource handle and the dependency list are built once
    ''' and then shared by every later instance.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Handle returned by ReadStringResource. FrameworkInitialize passes it to
    ''' SetStringResourcePointer so that WriteUTF8ResourceString can read stored markup chunks by
    ''' offset.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped list of the page, its two master files and the footer control, added to each
    ''' instance so the runtime tracks changes to any of them.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Runs on every instance, before the one-time initialization check.
        MyBase.AppRelativeVirtualPath = "~/admin/PersonalizedForm/datalist.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' New String(3) allocates four slots, indexes 0 to 3, one for each path below; adding
            ' a dependency means raising this bound.
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/PersonalizedForm/datalist.aspx"
            dependencies(1) = "~/admin/list.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' CType throws InvalidCastException if the context profile is not a DefaultProfile.
    ''' </summary>
    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    ''' <summary>
    ''' Assigns the span to the showTableName field before returning, so base-class code can fill
    ''' the breadcrumb's last segment.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlshowTableName() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim span As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        showTableName = span
        span.TemplateControl = Me
        span.ID = "showTableName"
        Return span
    End Function

    ''' <summary>
    ''' The path is relative to the page's folder: from ~/admin/PersonalizedForm/ it resolves to
    ''' ~/admin/service/personalizedform.asmx, and the proxy lets client script call that service.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.ServiceReference
        Dim reference As New System.Web.UI.ServiceReference()
        reference.Path = "../service/personalizedform.asmx"
        Return reference
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(__ctrl As System.Web.UI.ServiceReferenceCollection)
        Dim reference As System.Web.UI.ServiceReference = __BuildControl__control3()
        __ctrl.Add(reference)
    End Sub

    ''' <summary>
    ''' A ScriptManagerProxy adds the service reference to the ScriptManager on the master page,
    ''' since a content page cannot declare a second ScriptManager.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManagerProxy1() As System.Web.UI.ScriptManagerProxy
        Dim proxy As New System.Web.UI.ScriptManagerProxy()
        ScriptManagerProxy1 = proxy
        proxy.TemplateControl = Me
        proxy.ID = "ScriptManagerProxy1"
        __BuildControl__control2(proxy.Services)
        Return proxy
    End Function

    ''' <summary>
    ''' Fills the "navigator" placeholder with a breadcrumb: home, a link to schemalist.aspx, the
    ''' showTableName span, then the form-data label, followed by the script proxy. Children render
    ''' in the order they are added.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(__ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt; <a href=""schemalist.aspx"">" & vbCrLf & "        自定义表单管理</a> &gt; "))
        Dim tableName As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControlshowTableName()
        parser.AddParsedSubObject(tableName)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(" &gt; 表单数据" & vbCrLf & "    "))
        Dim proxy As System.Web.UI.ScriptManagerProxy = __BuildControlScriptManagerProxy1()
        parser.AddParsedSubObject(proxy)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    ''' <summary>
    ''' The "seahchbox" placeholder receives only a line break, so this page shows no search
    ''' controls.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(__ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    ''' <summary>
    ''' The add-data link gets only its ID and caption in this builder; no NavigateUrl is set here.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhaperLinkAdd() As System.Web.UI.WebControls.HyperLink
        Dim link As New System.Web.UI.WebControls.HyperLink()
        haperLinkAdd = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "haperLinkAdd"
        Dim parser As System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("添加数据"))
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllinkBtnClear() As System.Web.UI.WebControls.LinkButton
        Dim button As New System.Web.UI.WebControls.LinkButton()
        linkBtnClear = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "linkBtnClear"
        button.OnClientClick = "return confirm('确定要清空所有数据吗？')"
        Dim parser As System.Web.UI.IParserAccessor = button
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("清空数据"))
        ' Removing the handler before adding it keeps exactly one subscription of this delegate on
        ' the button.
        RemoveHandler button.Click, AddressOf MyBase.linkBtnClear_Click
        AddHandler button.Click, AddressOf MyBase.linkBtnClear_Click
        Return button
    End Function

    ''' <summary>
    ''' The anchor has no server event. A click only calls the client function delCheck(), and href
    ''' "#" keeps the browser on the page.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControllinkDel() As System.Web.UI.HtmlControls.HtmlAnchor
        Dim anchor As New System.Web.UI.HtmlControls.HtmlAnchor()
        linkDel = anchor
        anchor.TemplateControl = Me
        anchor.HRef = "#"
        CType(anchor, System.Web.UI.IAttributeAccessor).SetAttribute("onclick", "delCheck()")
        anchor.ID = "linkDel"
        Dim parser As System.Web.UI.IParserAccessor = anchor
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("删除"))
        Return anchor
    End Function

    ''' <summary>
    ''' Fills the "menu" placeholder. The add link, clear button and delete anchor must stay in this
    ''' order because __RenderContent3 reaches them as Controls(0), (1) and (2).
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent3(__ctrl As System.Web.UI.Control)
        Dim addLink As System.Web.UI.WebControls.HyperLink = __BuildControlhaperLinkAdd()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(addLink)
        Dim clearButton As System.Web.UI.WebControls.LinkButton = __BuildControllinkBtnClear()
        parser.AddParsedSubObject(clearButton)
        Dim deleteAnchor As System.Web.UI.HtmlControls.HtmlAnchor = __BuildControllinkDel()
        parser.AddParsedSubObject(deleteAnchor)
        ' With a render delegate set, the container renders through __RenderContent3 instead of
        ' writing its children in sequence, so literal markup can sit between them.
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __RenderContent3))
    End Sub

    ''' <summary>
    ''' Writes a select-all checkbox whose onclick calls checkFan, which the contentlist script
    ''' defines, then the three menu controls separated by "|". Two stored chunks follow, at offset
    ''' 294267 for 640 bytes and 294907 for 734 bytes, with hiddenSchemaId's client ID between them.
    ''' Since 294267 + 640 = 294907, the chunks lie back to back in the resource.
    ''' </summary>
    Private Sub __RenderContent3(__w As System.Web.UI.HtmlTextWriter, parameterContainer As System.Web.UI.Control)
        __w.Write(vbCrLf & "     <input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""checkAll"">全选</label>|" & vbCrLf & "    ")
        ' Index-based access: reordering the builder in __BuildControlContent3 would render the
        ' wrong control here.
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "    |" & vbCrLf & "    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "    | ")
        parameterContainer.Controls(2).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 294267, 640, False)
        ' Depends on hiddenSchemaId having been created by the contentlist template. If that field
        ' is Nothing at render time, reading ClientID throws.
        __w.Write(hiddenSchemaId.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 294907, 734, False)
    End Sub

    ''' <summary>
    ''' The same ID "CheckBox1" is used in every row without clashing, because each GridView row is
    ''' its own naming container. The checkbox is not stored in a page field.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As System.Web.UI.WebControls.CheckBox
        Dim check As New System.Web.UI.WebControls.CheckBox()
        check.TemplateControl = Me
        check.ApplyStyleSheetSkin(Me)
        check.ID = "CheckBox1"
        Return check
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(__ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim check As System.Web.UI.WebControls.CheckBox = __BuildControl__control7()
        parser.AddParsedSubObject(check)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
    End Sub

    ''' <summary>
    ''' Select column cells are centered and fixed at 30 pixels.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(__ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.Width = New System.Web.UI.WebControls.Unit(30.0R, System.Web.UI.WebControls.UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As System.Web.UI.WebControls.TemplateField
        Dim field As New System.Web.UI.WebControls.TemplateField()
        ' A Nothing extractor means this template binds one way only and returns no values for
        ' two-way binding.
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control6), Nothing)
        field.HeaderText = "选择"
        __BuildControl__control8(field.ItemStyle)
        Return field
    End Function

    ''' <summary>
    ''' Per-row update link. Only its ID and caption are set in this builder.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As System.Web.UI.WebControls.HyperLink
        Dim link As New System.Web.UI.WebControls.HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "hyperLinkUpdate"
        Dim parser As System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("修 改"))
        Return link
    End Function

    ''' <summary>
    ''' Per-row delete link. Like the update link, it is given no URL in this builder.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As System.Web.UI.WebControls.HyperLink
        Dim link As New System.Web.UI.WebControls.HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "hyperLinkDelete"
        Dim parser As System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("删 除"))
        Return link
    End Function

    ''' <summary>
    ''' Each row's action cell holds the update link and then the delete link, separated by
    ''' whitespace literals.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(__ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim updateLink As System.Web.UI.WebControls.HyperLink = __BuildControl__control11()
        parser.AddParsedSubObject(updateLink)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        "))
        Dim deleteLink As System.Web.UI.WebControls.HyperLink = __BuildControl__control12()
        parser.AddParsedSubObject(deleteLink)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(__ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        __ctrl.Width = New System.Web.UI.WebControls.Unit(80.0R, System.Web.UI.WebControls.UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(__ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
    End Sub

    ''' <summary>
    ''' Action column: cells are centered at 80 pixels, and the header cell is centered too.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As System.Web.UI.WebControls.TemplateField
        Dim field As New System.Web.UI.WebControls.TemplateField()
        field.ItemTemplate = New System.Web.UI.CompiledBindableTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control10), Nothing)
        field.HeaderText = "操作"
        __BuildControl__control13(field.ItemStyle)
        __BuildControl__control14(field.HeaderStyle)
        Return field
    End Function

    ''' <summary>
    ''' With AutoGenerateColumns off, the grid starts with exactly these two columns, select first
    ''' and actions second.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(__ctrl As System.Web.UI.WebControls.DataControlFieldCollection)
        Dim selectField As System.Web.UI.WebControls.TemplateField = __BuildControl__control5()
        __ctrl.Add(selectField)
        Dim actionField As System.Web.UI.WebControls.TemplateField = __BuildControl__control9()
        __ctrl.Add(actionField)
    End Sub

    ''' <summary>
    ''' Builds the data grid at 100% width with the "tab" and "head" CSS classes. Its RowDataBound
    ''' event goes to the base handler, again with a remove-then-add so only one subscription
    ''' exists.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlgrdNews() As Tordevik.Control.GridView
        Dim grid As New Tordevik.Control.GridView()
        grdNews = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "grdNews"
        grid.AutoGenerateColumns = False
        grid.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Percentage)
        grid.CssClass = "tab"
        grid.HeaderStyle.CssClass = "head"
        grid.HeaderStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
        ' New String(0) is a one-element array. Naming "Id" makes the grid keep each row's Id
        ' value in DataKeys, so the bound data must expose an Id field or binding fails.
        Dim keyNames As String() = New String(0) {}
        keyNames(0) = "Id"
        grid.DataKeyNames = keyNames
        __BuildControl__control4(grid.Columns)
        RemoveHandler grid.RowDataBound, AddressOf MyBase.grdNews_RowDataBound
        AddHandler grid.RowDataBound, AddressOf MyBase.grdNews_RowDataBound
        Return grid
    End Function

    ''' <summary>
    ''' Hidden field whose value makes a round trip with each postback; its client ID is also
    ''' written into the menu markup.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhiddenSchemaId() As System.Web.UI.WebControls.HiddenField
        Dim hidden As New System.Web.UI.WebControls.HiddenField()
        hiddenSchemaId = hidden
        hidden.TemplateControl = Me
        hidden.ID = "hiddenSchemaId"
        Return hidden
    End Function

    ''' <summary>
    ''' Fills "contentlist" with the grid and then the hidden field. __RenderContent6 relies on
    ''' these being Controls(0) and Controls(1).
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent6(__ctrl As System.Web.UI.Control)
        Dim grid As Tordevik.Control.GridView = __BuildControlgrdNews()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(grid)
        Dim hidden As System.Web.UI.WebControls.HiddenField = __BuildControlhiddenSchemaId()
        parser.AddParsedSubObject(hidden)
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __RenderContent6))
    End Sub

    ''' <summary>
    ''' Wraps the grid in div#tabDataList, then writes checkFan. That function finds the grid
    ''' element with $get and copies the clicked box's checked attribute to every checkbox inside
    ''' it. For example, ticking select-all gives "checked" to each row's box. The hidden field is
    ''' written last.
    ''' </summary>
    Private Sub __RenderContent6(__w As System.Web.UI.HtmlTextWriter, parameterContainer As System.Web.UI.Control)
        __w.Write("   " & vbCrLf & "    <div id=""tabDataList"">" & vbCrLf & "        ")
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "    </div>" & vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "        function checkFan(obj) {" & vbCrLf & "            var table = $get(""")
        ' The client ID is written at render time so the script uses the same prefixed id that the
        ' master page's naming containers give the grid.
        __w.Write(grdNews.ClientID)
        __w.Write(""");" & vbCrLf & "            $(table).find(""input[type='checkbox']"").each(function() {" & vbCrLf & vbCrLf & "                $(this).attr(""checked"", $(obj).attr(""checked""));" & vbCrLf & "            });" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf & "    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf)
    End Sub

    ''' <summary>
    ''' With UrlPaging on, the pager takes the page index from the query string instead of a
    ''' postback. PageChanging is wired to the base handler with a single subscription.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldataListPage() As Wuqi.Webdiyer.AspNetPager
        Dim pager As New Wuqi.Webdiyer.AspNetPager()
        dataListPage = pager
        pager.TemplateControl = Me
        pager.ApplyStyleSheetSkin(Me)
        pager.ID = "dataListPage"
        pager.UrlPaging = True
        Dim parser As System.Web.UI.IParserAccessor = pager
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        RemoveHandler pager.PageChanging, AddressOf MyBase.dataListPage_PageChanging
        AddHandler pager.PageChanging, AddressOf MyBase.dataListPage_PageChanging
        Return pager
    End Function

    ''' <summary>
    ''' Fills the "pages" placeholder with the pager, between line breaks.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent5(__ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim pager As Wuqi.Webdiyer.AspNetPager = __BuildControldataListPage()
        parser.AddParsedSubObject(pager)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    ''' <summary>
    ''' Sets the master page and title, and calls InitializeCulture before any template is
    ''' registered. The five template names must match ContentPlaceHolder IDs in list.master;
    ''' "seahchbox" is used exactly as spelled there.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(__ctrl As admin_personalizedform_datalist_aspx)
        __ctrl.MasterPageFile = "../list.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("seahchbox", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
        MyBase.AddContentTemplate("menu", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent3)))
        MyBase.AddContentTemplate("contentlist", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent6)))
        MyBase.AddContentTemplate("pages", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent5)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Only whitespace literals sit at the page's top level, because a page with a master may
        ' hold nothing else outside its Content blocks.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & " " & vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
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
        Return -1351307576
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
