' Builds the admin list page for vote groups on list.master: a breadcrumb, an empty search area, a
' menu with a browser-side select-all box, a confirmed delete button and an add link, a grid of
' groups, and an empty pager area. The grid has four columns: a per-row check box, GroupCode,
' GroupName, and an actions column with item-list, edit and delete controls. Rows are keyed by
' GroupId, and RowCommand and RowDataBound go to base-class handlers. The grid section has its own
' render method, which writes the grid and then a script block whose start uses the grid's client
' ID. Shared static state is filled once in the constructor and used in FrameworkInitialize.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
    Public Class admin_comment_votegrouplist_aspx
        Inherits Tordevik.Web.Manage.Comment.votegrouplist
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' True after the first instance has read the resource and built the dependency list; later
        ''' instances reuse both.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Shared string resource; __RenderContent4 writes the rest of the grid section's script
        ''' from it.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped dependency list, built once and attached to each instance in
        ''' FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Comment/votegrouplist.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' Four entries, indices 0 to 3: this page, list.master, its master, and the footer
                ' user control.
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/Comment/votegrouplist.aspx"
                dependencies(1) = "~/admin/list.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Shadows the inherited Profile to give it as DefaultProfile; the cast throws if the
        ''' profile is another type.
        ''' </summary>
        Protected Shadows ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Shadows the inherited member to give the current request's HttpApplication.
        ''' </summary>
        Protected Shadows ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        ''' <summary>
        ''' Fills the navigator placeholder with breadcrumb text only.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;评论投票组管理" & vbCrLf))
        End Sub

        ''' <summary>
        ''' The search box placeholder gets only a line break, so that area stays empty.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Bulk delete button in the menu; its text is added as a parsed literal child, not through
        ''' Text.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnDelete() As LinkButton
            Dim button As New LinkButton()
            btnDelete = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnDelete"
            ' Returning confirm's result cancels the postback when the user declines, so
            ' btnDelete_Click runs only after confirmation.
            button.OnClientClick = "javascript:return confirm('确定要删除吗？');"
            Dim parser As IParserAccessor = button
            parser.AddParsedSubObject(New LiteralControl("删除"))
            ' Remove then add leaves exactly one subscription of btnDelete_Click.
            RemoveHandler button.Click, AddressOf MyBase.btnDelete_Click
            AddHandler button.Click, AddressOf MyBase.btnDelete_Click
            Return button
        End Function

        ''' <summary>
        ''' Link to add a group; no NavigateUrl is set here.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControlHyperLinkAdd() As HyperLink
            Dim link As New HyperLink()
            HyperLinkAdd = link
            link.TemplateControl = Me
            link.ApplyStyleSheetSkin(Me)
            link.ID = "HyperLinkAdd"
            link.Text = "新增投票组"
            Return link
        End Function

        ''' <summary>
        ''' Fills the menu placeholder; checkAll is plain HTML whose onclick calls checkFan, a
        ''' script written after the grid in __RenderContent4, so select-all works in the browser
        ''' without a postback.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Sub __BuildControlContent3(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     <input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""checkAll"">全选</label> ┊" & vbCrLf & "    "))
            Dim deleteButton As LinkButton = __BuildControlbtnDelete()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    |" & vbCrLf & "    "))
            Dim addLink As HyperLink = __BuildControlHyperLinkAdd()
            parser.AddParsedSubObject(addLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Built once per grid row by the item template and not kept in a page field; every row's
        ''' copy has the ID CheckBox1, unique only inside its row's naming container.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control5() As CheckBox
            Dim box As New CheckBox()
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "CheckBox1"
            Return box
        End Function

        ''' <summary>
        ''' Body of the select column's item template: the row check box between whitespace
        ''' literals.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control4(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim box As CheckBox = __BuildControl__control5()
            parser.AddParsedSubObject(box)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        ''' <summary>
        ''' Centers the select column and fixes it at 30 pixels.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control6(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.Width = New Unit(30.0, UnitType.Pixel)
        End Sub

        ''' <summary>
        ''' Select column; the Nothing extract method means the template takes part in no two-way
        ''' binding.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control4), Nothing)
            field.HeaderText = "选择"
            __BuildControl__control6(field.ItemStyle)
            Return field
        End Function

        ''' <summary>
        ''' Shows GroupCode at 300 pixels; SortExpression has an effect only if sorting is enabled
        ''' on the grid, which is not set here.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control7() As BoundField
            Dim field As New BoundField()
            field.DataField = "GroupCode"
            field.HeaderText = "编号"
            field.ItemStyle.Width = New Unit(300.0, UnitType.Pixel)
            field.SortExpression = "GroupCode"
            Return field
        End Function

        ''' <summary>
        ''' Shows GroupName with no fixed width, so it takes the space left in the full-width grid.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control8() As BoundField
            Dim field As New BoundField()
            field.DataField = "GroupName"
            field.HeaderText = "名称"
            field.SortExpression = "GroupName"
            Return field
        End Function

        ''' <summary>
        ''' Per-row link to the group's items; it gets no NavigateUrl here and, like the check box,
        ''' repeats its ID in every row.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control11() As HyperLink
            Dim link As New HyperLink()
            link.TemplateControl = Me
            link.ApplyStyleSheetSkin(Me)
            link.ID = "HyperLinkItemList"
            link.Text = "管理投票项"
            Return link
        End Function

        ''' <summary>
        ''' Per-row edit link, also without a NavigateUrl here.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control12() As HyperLink
            Dim link As New HyperLink()
            link.TemplateControl = Me
            link.ApplyStyleSheetSkin(Me)
            link.ID = "HyperLinkEdit"
            link.Text = "修改"
            Return link
        End Function

        ''' <summary>
        ''' Per-row delete; the control ID keeps its spelling LinkButtonDelte, and a click posts
        ''' back a command named Delete for that row, which reaches GridView1_RowCommand through the
        ''' grid's RowCommand event. Unlike btnDelete, it has no confirm prompt.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control13() As LinkButton
            Dim button As New LinkButton()
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "LinkButtonDelte"
            button.CommandName = "Delete"
            Dim parser As IParserAccessor = button
            parser.AddParsedSubObject(New LiteralControl("删除"))
            Return button
        End Function

        ''' <summary>
        ''' Body of the actions column template: item list link, edit link, delete button, in that
        ''' render order.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control10(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim itemListLink As HyperLink = __BuildControl__control11()
            parser.AddParsedSubObject(itemListLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim editLink As HyperLink = __BuildControl__control12()
            parser.AddParsedSubObject(editLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteButton As LinkButton = __BuildControl__control13()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        ''' <summary>
        ''' Centers the actions column and fixes it at 140 pixels.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control14(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.Width = New Unit(140.0, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control9() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control10), Nothing)
            field.HeaderText = "操作"
            __BuildControl__control14(field.ItemStyle)
            Return field
        End Function

        ''' <summary>
        ''' Columns are added in display order, so cell indexes are 0 select, 1 code, 2 name, 3
        ''' actions.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control2(ByVal __ctrl As DataControlFieldCollection)
            Dim selectField As TemplateField = __BuildControl__control3()
            __ctrl.Add(selectField)
            Dim codeField As BoundField = __BuildControl__control7()
            __ctrl.Add(codeField)
            Dim nameField As BoundField = __BuildControl__control8()
            __ctrl.Add(nameField)
            Dim actionField As TemplateField = __BuildControl__control9()
            __ctrl.Add(actionField)
        End Sub

        ''' <summary>
        ''' Builds the grid; with AutoGenerateColumns False only the four declared columns show, and
        ''' DataKeyNames makes each row's GroupId available through DataKeys by row index.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControlGridView1() As Tordevik.Control.GridView
            Dim grid As New Tordevik.Control.GridView()
            GridView1 = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "GridView1"
            grid.AutoGenerateColumns = False
            Dim keyNames(0) As String
            keyNames(0) = "GroupId"
            grid.DataKeyNames = keyNames
            grid.CssClass = "tab"
            grid.HeaderStyle.CssClass = "head"
            grid.Width = New Unit(100.0, UnitType.Percentage)
            __BuildControl__control2(grid.Columns)
            ' Each handler is removed before being added, so each base-class handler is subscribed
            ' exactly once.
            RemoveHandler grid.RowCommand, AddressOf MyBase.GridView1_RowCommand
            AddHandler grid.RowCommand, AddressOf MyBase.GridView1_RowCommand
            RemoveHandler grid.RowDataBound, AddressOf MyBase.GridView1_RowDataBound
            AddHandler grid.RowDataBound, AddressOf MyBase.GridView1_RowDataBound
            Return grid
        End Function

        ''' <summary>
        ''' Adds the grid as the only child, then replaces default child rendering with
        ''' __RenderContent4, which therefore has to render the grid itself.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Sub __BuildControlContent4(ByVal __ctrl As Control)
            Dim grid As Tordevik.Control.GridView = __BuildControlGridView1()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(grid)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent4))
        End Sub

        ''' <summary>
        ''' Writes the grid, then opens a script block; checkFan looks up the grid table with $get
        ''' using ClientID, because inside the master page the rendered id is not plain GridView1.
        ''' The rest of the script comes from the shared string resource.
        ''' </summary>
        Private Sub __RenderContent4(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            __w.Write(vbCrLf & "    ")
            ' Controls(0) is the grid, the only child added in __BuildControlContent4.
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & vbCrLf & "        function checkFan(obj) {" & vbCrLf & "            var table = $get(""")
            __w.Write(GridView1.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 418359, 263, True)
        End Sub

        ''' <summary>
        ''' The pages placeholder gets only a line break, so no pager markup is added here.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Sub __BuildControlContent5(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Sets list.master as master and registers five templates by placeholder name; each name
        ''' must match a ContentPlaceHolder ID in that master, including the spelling seahchbox.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As admin_comment_votegrouplist_aspx)
            __ctrl.Title = ""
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

        <DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Set before building the tree so the resource-backed script write in __RenderContent4
            ' has its text.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            ' Fixed value identifying this page type.
            Return -2081895769
        End Function

        <DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Adds nothing; the base class does the whole request.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
