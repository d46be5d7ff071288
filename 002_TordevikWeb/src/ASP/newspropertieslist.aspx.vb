' Builds the control tree for the admin page that lists news properties, on top of the
' newspropertieslist base class, which supplies the event handlers and the grdProperties,
' btnDelete and addNewsProperties fields that these builders assign. FrameworkInitialize calls
' __BuildControlTree, which sets the master page and registers five named content templates, each
' a builder delegate that fills a master-page placeholder. The "menu" template adds a select-all
' checkbox, an add link and a bulk delete button. The "contentlist" template adds the property
' grid and a render delegate that writes the grid followed by a client script bound to the grid's
' client ID. Shared fields hold the file dependencies, which the first constructor call computes
' once for the whole AppDomain.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Public Class admin_news_newspropertieslist_aspx
    Inherits Tordevik.Web.Manage.News.newspropertieslist
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Set after the first constructor has stored the dependencies, so later instances skip
    ''' recomputing them; being Shared, it persists for the AppDomain's lifetime.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds the wrapped list from GetWrappedFileDependencies and is added to every instance in
    ''' FrameworkInitialize, so the constructor must fill it before that method runs.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Set on every instance, unlike the dependency setup below, which runs only once.
        MyBase.AppRelativeVirtualPath = "~/admin/News/newspropertieslist.aspx"
        If Not __initialized Then
            ' Dim dependencies(3) gives indexes 0 to 3, four slots: the page, both master pages in
            ' the chain and the footer user control, so a change to any of them is tracked.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/News/newspropertieslist.aspx"
            dependencies(1) = "~/admin/list.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            ' CType throws InvalidCastException if the context's profile is not a DefaultProfile.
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
        Dim parser As IParserAccessor = __ctrl
        ' Fills the "navigator" placeholder with fixed breadcrumb text only.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;属性管理" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The "seahchbox" placeholder gets only a line break, so it renders as whitespace.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControladdNewsProperties() As HtmlAnchor
        Dim anchor As New HtmlAnchor()
        ' Assigns the base-class field before configuring the anchor, so base-class code reaches
        ' this same instance.
        addNewsProperties = anchor
        anchor.TemplateControl = Me
        ' The returnUrl query value points back to this list page.
        anchor.HRef = "addnewsproperties.aspx?returnUrl=newspropertieslist.aspx"
        anchor.ID = "addNewsProperties"
        Dim parser As IParserAccessor = anchor
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        新增"))
        Return anchor
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnDelete() As LinkButton
        Dim button As New LinkButton()
        btnDelete = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnDelete"
        ' The script returns the confirm result, and a false result cancels the postback, so
        ' btnDelete_Click runs only after the user accepts.
        button.OnClientClick = "javascript:return confirm('确定要删除吗？');"
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(New LiteralControl("删除属性"))
        ' Removing first keeps the handler attached exactly once; on a newly created button the
        ' removal has no effect.
        RemoveHandler button.Click, AddressOf MyBase.btnDelete_Click
        AddHandler button.Click, AddressOf MyBase.btnDelete_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent3(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The header checkbox calls checkFan, which __RenderContent4 writes later in the page, to
        ' copy its checked state to every checkbox inside the grid table.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     <input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""checkAll"">全选</label>┊"))
        Dim anchor As HtmlAnchor = __BuildControladdNewsProperties()
        parser.AddParsedSubObject(anchor)
        parser.AddParsedSubObject(New LiteralControl("┊" & vbCrLf & "    "))
        Dim button As LinkButton = __BuildControlbtnDelete()
        parser.AddParsedSubObject(button)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As CheckBox
        Dim checkBox As New CheckBox()
        checkBox.TemplateControl = Me
        checkBox.ApplyStyleSheetSkin(Me)
        ' Every data row gets a CheckBox with this same ID; GridView rows are naming containers,
        ' so the rendered client IDs still differ per row.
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
        ' The selection column is centred and fixed at 30 pixels wide.
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.Width = New Unit(30.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As TemplateField
        Dim field As New TemplateField()
        ' The template is instantiated once per row by calling __BuildControl__control4; the
        ' Nothing argument supplies no two-way value extraction.
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control4), Nothing)
        field.HeaderText = "选择"
        __BuildControl__control6(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As BoundField
        Dim field As New BoundField()
        ' Shows each row's PropertyName value as plain text.
        field.DataField = "PropertyName"
        field.HeaderText = "属性名"
        field.SortExpression = "UserName"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As BoundField
        Dim field As New BoundField()
        field.DataField = "Description"
        field.HeaderText = "说明"
        field.SortExpression = "AuthorName"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As HyperLink
        Dim link As New HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        ' The edit link is created here without a NavigateUrl.
        link.ID = "hyperLinkEdit"
        Dim parser As IParserAccessor = link
        parser.AddParsedSubObject(New LiteralControl("修改"))
        Return link
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As LinkButton
        Dim button As New LinkButton()
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnDel"
        ' Because it has a CommandName and no Click handler, a click raises the grid's RowCommand
        ' with "DelItem", which grdProperties_RowCommand receives.
        button.CommandName = "DelItem"
        button.OnClientClick = "javascript:return confirm('确定要删除吗？');"
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(New LiteralControl("删除"))
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                  " & vbCrLf & "                    "))
        Dim link As HyperLink = __BuildControl__control11()
        parser.AddParsedSubObject(link)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim button As LinkButton = __BuildControl__control12()
        parser.AddParsedSubObject(button)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        ' The action column is centred and fixed at 80 pixels wide.
        __ctrl.Width = New Unit(80.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control10), Nothing)
        field.HeaderText = "操作"
        __BuildControl__control13(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As DataControlFieldCollection)
        ' The order of the Add calls fixes the column order: select, name, description, actions.
        Dim selectField As TemplateField = __BuildControl__control3()
        __ctrl.Add(selectField)
        Dim nameField As BoundField = __BuildControl__control7()
        __ctrl.Add(nameField)
        Dim descriptionField As BoundField = __BuildControl__control8()
        __ctrl.Add(descriptionField)
        Dim actionField As TemplateField = __BuildControl__control9()
        __ctrl.Add(actionField)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlgrdProperties() As Tordevik.Control.GridView
        Dim grid As New Tordevik.Control.GridView()
        grdProperties = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "grdProperties"
        ' AutoGenerateColumns is False, so only the four columns added below appear.
        grid.AutoGenerateColumns = False
        Dim keyNames(0) As String
        ' Makes the grid keep each row's propertyId value, so handlers can read it from DataKeys
        ' by row index.
        keyNames(0) = "propertyId"
        grid.DataKeyNames = keyNames
        grid.CssClass = "tab"
        grid.HeaderStyle.CssClass = "head"
        grid.Width = New Unit(100.0R, UnitType.Percentage)
        __BuildControl__control2(grid.Columns)
        ' Each RemoveHandler/AddHandler pair leaves exactly one subscription to the base-class
        ' handler.
        RemoveHandler grid.RowCommand, AddressOf MyBase.grdProperties_RowCommand
        AddHandler grid.RowCommand, AddressOf MyBase.grdProperties_RowCommand
        RemoveHandler grid.RowDataBound, AddressOf MyBase.grdProperties_RowDataBound
        AddHandler grid.RowDataBound, AddressOf MyBase.grdProperties_RowDataBound
        Return grid
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent4(ByVal __ctrl As Control)
        Dim grid As Tordevik.Control.GridView = __BuildControlgrdProperties()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(grid)
        ' The render delegate replaces default child rendering, so __RenderContent4 must render
        ' the grid itself as Controls(0); adding any control before the grid would change that
        ' index.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent4))
    End Sub

    Private Sub __RenderContent4(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "    ")
        ' Only Controls(0) is rendered; any other children of this container would not be written.
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "   " & vbCrLf & "function checkFan(obj)" & vbCrLf & "     {" & vbCrLf & "         var table = $get(""")
        ' The client ID is written at render time, so the script targets the grid's final ID,
        ' including any naming-container prefixes.
        __w.Write(grdProperties.ClientID)
        ' If $get finds no element, checkFan returns without changing anything; otherwise jQuery
        ' sets each checkbox in the table to the clicked checkbox's checked attribute.
        __w.Write(""");" & vbCrLf & "         if (table == null) {" & vbCrLf & "             return;" & vbCrLf & "         }" & vbCrLf & "         $(table).find(""input[type='checkbox']"").each(function() {" & vbCrLf & vbCrLf & "             $(this).attr(""checked"", $(obj).attr(""checked""));" & vbCrLf & "         });" & vbCrLf & "    }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent5(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The "pages" placeholder gets only a line break.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_news_newspropertieslist_aspx)
        ' The path is relative to the page's folder, so it resolves to ~/admin/list.master, the
        ' same file listed in the dependencies.
        __ctrl.MasterPageFile = "../list.master"
        Me.InitializeCulture()
        ' Each name must match a ContentPlaceHolder ID in the master page for its content to be
        ' placed there.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("seahchbox", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        MyBase.AddContentTemplate("menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent3)))
        MyBase.AddContentTemplate("contentlist", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent4)))
        MyBase.AddContentTemplate("pages", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent5)))
        Dim parser As IParserAccessor = __ctrl
        ' Only whitespace literals are added at the top level, because a page with a master page
        ' may hold nothing outside its content templates except whitespace.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base initialization runs first, then the tree is built, then the shared dependencies
        ' are attached to this instance.
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' Returns a fixed value for this page type instead of computing one.
        Return 506471881
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Passes the request straight to the base page pipeline.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
