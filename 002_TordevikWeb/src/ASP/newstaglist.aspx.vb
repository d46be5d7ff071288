' Builds the admin page that lists news keyword tags in a grid inside the list.master layout. It
' fills five named content placeholders with breadcrumb text, a toolbar, the grid with its inline
' script, and line-break filler. FrameworkInitialize drives construction: it builds the control
' tree, whose content templates call the __BuildControl helpers when instantiated, and then
' attaches the file dependencies that the constructor stored in shared fields. The named controls
' addTag, btnDelete and grdTags are each assigned to the base page's field of the same name, and
' their events are wired to base handlers. The toolbar's select-all checkbox calls a script
' function that only the grid's render method writes.
Imports Tordevik.Web
Imports System.Web
Imports System.Web.Profile
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class admin_news_newstaglist_aspx
    Inherits Tordevik.Web.Manage.News.newstaglist
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by all instances: the first constructed page sets it, so later instances skip
    ''' rebuilding the dependency list.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds the wrapped dependency list built once in the constructor and attached to each
    ''' instance in FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Set on every instance before the shared check, because the virtual path belongs to each
        ' page object.
        MyBase.AppRelativeVirtualPath = "~/admin/News/newstaglist.aspx"
        If Not __initialized Then
            ' A VB upper bound of 3 gives four slots, indexes 0 to 3, one per file below, so
            ' adding a dependency means raising this bound too.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/News/newstaglist.aspx"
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
    Protected ReadOnly Property Profile() As DefaultProfile
        Get
            ' CType throws InvalidCastException if the context's profile is of a type other than
            ' DefaultProfile.
            Return CType(Me.Context.Profile, DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance 属性。
    '''</summary>
    '''<remarks>
    '''自动生成的属性。
    '''</remarks>
    Protected ReadOnly Property ApplicationInstance() As HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' Static breadcrumb text for the navigator placeholder, where &gt; is the HTML entity for
        ' the > separator.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;关键字管理" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControladdTag() As HtmlAnchor
        Dim anchor As New HtmlAnchor()
        ' Assigning the base page's addTag field lets code-behind reach the anchor once the menu
        ' template has been instantiated.
        addTag = anchor
        anchor.TemplateControl = Me
        anchor.HRef = "addnewstag.aspx?returnUrl=newstaglist.aspx"
        anchor.ID = "addTag"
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
        ' The browser confirm runs first, and returning false cancels the postback, so
        ' btnDelete_Click fires only when the user accepts.
        button.OnClientClick = "javascript:return confirm('确定要删除吗？');"
        Dim parser As IParserAccessor = button
        parser.AddParsedSubObject(New LiteralControl("删除"))
        ' Removing before adding leaves exactly one subscription to the base handler.
        RemoveHandler button.Click, AddressOf MyBase.btnDelete_Click
        AddHandler button.Click, AddressOf MyBase.btnDelete_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent3(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The checkAll box is plain markup, not a server control. Its onclick calls checkFan,
        ' which exists only because __RenderContent4 writes it into the contentlist placeholder,
        ' so both templates must stay together.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     <input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""checkAll"">全选</label>┊"))
        Dim anchor As HtmlAnchor = __BuildControladdTag()
        parser.AddParsedSubObject(anchor)
        parser.AddParsedSubObject(New LiteralControl("┊" & vbCrLf & "    "))
        Dim deleteButton As LinkButton = __BuildControlbtnDelete()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As CheckBox
        Dim box As New CheckBox()
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        ' Each data row instantiates this template, so there is one CheckBox1 per row, and code
        ' that collects selected rows must look it up within each row.
        box.ID = "CheckBox1"
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim box As CheckBox = __BuildControl__control5()
        parser.AddParsedSubObject(box)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        ' Fixes the select column at 30 pixels and centres its checkbox.
        __ctrl.Width = New Unit(30.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As TemplateField
        Dim field As New TemplateField()
        ' Passing Nothing as the extractor means this template returns no two-way bound values to
        ' the grid.
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control4), Nothing)
        field.HeaderText = "选择"
        __BuildControl__control6(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As BoundField
        Dim field As New BoundField()
        ' DataField must match a column or property named Tag in the bound data.
        field.DataField = "Tag"
        field.HeaderText = "关键字"
        field.SortExpression = "Tag"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As BoundField
        Dim field As New BoundField()
        field.DataField = "ShowOrder"
        field.HeaderText = "权重"
        field.SortExpression = "ShowOrder"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As HyperLink
        Dim link As New HyperLink()
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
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
        ' CommandName DelItem makes the click raise the grid's RowCommand, handled by
        ' grdTags_RowCommand, instead of a Click handler of its own. The confirm prompt can still
        ' cancel it first.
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
        Dim editLink As HyperLink = __BuildControl__control11()
        parser.AddParsedSubObject(editLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim deleteButton As LinkButton = __BuildControl__control12()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        ' The action column is 80 pixels wide and holds both the edit link and the delete button.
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
        ' Columns are added in display order: checkbox, tag, weight, actions. Reordering these
        ' lines reorders the table.
        Dim selectField As TemplateField = __BuildControl__control3()
        __ctrl.Add(selectField)
        Dim tagField As BoundField = __BuildControl__control7()
        __ctrl.Add(tagField)
        Dim orderField As BoundField = __BuildControl__control8()
        __ctrl.Add(orderField)
        Dim actionField As TemplateField = __BuildControl__control9()
        __ctrl.Add(actionField)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlgrdTags() As Tordevik.Control.GridView
        Dim grid As New Tordevik.Control.GridView()
        grdTags = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "grdTags"
        ' With automatic columns off, only the four columns added below appear.
        grid.AutoGenerateColumns = False
        Dim keyNames(0) As String
        ' TagId is the single data key, so each row's DataKeys entry exposes the tag id to the
        ' base handlers without a visible column. The bound data must therefore contain a TagId
        ' field.
        keyNames(0) = "TagId"
        grid.DataKeyNames = keyNames
        grid.CssClass = "tab"
        grid.HeaderStyle.CssClass = "head"
        grid.Width = New Unit(100.0R, UnitType.Percentage)
        __BuildControl__control2(grid.Columns)
        ' Row commands such as DelItem and row data binding both go to base-class handlers, and
        ' each remove-then-add pair keeps one subscription.
        RemoveHandler grid.RowCommand, AddressOf MyBase.grdTags_RowCommand
        AddHandler grid.RowCommand, AddressOf MyBase.grdTags_RowCommand
        RemoveHandler grid.RowDataBound, AddressOf MyBase.grdTags_RowDataBound
        AddHandler grid.RowDataBound, AddressOf MyBase.grdTags_RowDataBound
        Return grid
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent4(ByVal __ctrl As Control)
        Dim grid As Tordevik.Control.GridView = __BuildControlgrdTags()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(grid)
        ' With a render delegate set, the container renders through __RenderContent4 instead of
        ' rendering its children normally. The grid appears only because that method renders it
        ' explicitly.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent4))
    End Sub

    Private Sub __RenderContent4(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "    ")
        ' Controls(0) is the grid, the only child that __BuildControlContent4 adds. Inserting
        ' another child ahead of it would change what gets rendered here.
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "   " & vbCrLf & "function checkFan(obj)" & vbCrLf & "     {" & vbCrLf & "         var table = $get(""")
        ' The grid's ClientID is written into the script at render time, so checkFan finds the
        ' table even when naming containers prefix its id.
        __w.Write(grdTags.ClientID)
        ' checkFan copies the clicked box's checked state onto every checkbox inside the grid
        ' table and returns early if the table is missing. It relies on $get and $ being defined
        ' in the browser.
        __w.Write(""");" & vbCrLf & "         if (table == null) {" & vbCrLf & "             return;" & vbCrLf & "         }" & vbCrLf & "         $(table).find(""input[type='checkbox']"").each(function() {" & vbCrLf & vbCrLf & "             $(this).attr(""checked"", $(obj).attr(""checked""));" & vbCrLf & "         });" & vbCrLf & "    }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent5(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_news_newstaglist_aspx)
        ' Resolved against this page's folder ~/admin/News, the path gives ~/admin/list.master,
        ' which matches the second dependency.
        __ctrl.MasterPageFile = "../list.master"
        Me.InitializeCulture()
        ' Each key must match a ContentPlaceHolder ID in the master page chain. The seahchbox and
        ' pages placeholders receive only line breaks.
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
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
        ' Runs after the tree is built and attaches the shared dependency list captured by the
        ' first constructor.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 506471881
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
