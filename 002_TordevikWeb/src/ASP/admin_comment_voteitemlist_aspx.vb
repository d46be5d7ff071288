' Builds the list page for the items of one comment vote group at
' ~/admin/Comment/voteitemlist.aspx, on top of the voteitemlist class it inherits. The constructor
' loads the shared string resource and file dependencies once per type. FrameworkInitialize sets
' the resource pointer before it builds the tree. The tree fills five content regions of
' list.master: a breadcrumb with the group name, an empty search region, a menu with select-all,
' bulk delete and add links, the item grid, and an empty pager region. Grid events go to the base
' class handlers, and a script rendered after the grid drives the select-all box.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
    ''' <summary>
    ''' IRequiresSessionState gives this handler read/write session access during the request.
    ''' </summary>
    Public Class admin_comment_voteitemlist_aspx
        Inherits Global.Tordevik.Web.Manage.Comment.voteitemlist
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' This flag is shared across instances; once it is True, later constructors skip the
        ''' one-time setup.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the resource that both the menu script and its render method read markup from, via
        ''' SetStringResourcePointer.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the wrapped dependency paths, which FrameworkInitialize attaches on every
        ''' instance.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            ' The path is set first so the relative master page path resolves under
            ' ~/admin/Comment/.
            MyBase.AppRelativeVirtualPath = "~/admin/Comment/voteitemlist.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' The upper bound is 3, so there are four entries: this page, list.master, its
                ' parent master, and the footer control.
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/Comment/voteitemlist.aspx"
                dependencies(1) = "~/admin/list.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                ' Exposes the request's profile cast to DefaultProfile.
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLiteralGroupName() As Literal
            Dim lit As New Literal()
            ' The literal is stored in the inherited LiteralGroupName field and has no text here,
            ' so the breadcrumb shows only the group name assigned through that field.
            Me.LiteralGroupName = lit
            lit.TemplateControl = Me
            lit.ID = "LiteralGroupName"
            Return lit
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The group name literal sits between this link text and the trailing label, so the
            ' add order fixes the breadcrumb order.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页&gt;<a href=""votegrouplist.aspx"" >评论投票组</a>&gt;"))
            Dim groupName As Literal = __BuildControlLiteralGroupName()
            parser.AddParsedSubObject(groupName)
            parser.AddParsedSubObject(New LiteralControl("&gt;投票项管理" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The seahchbox region holds only a line break, so this page shows no search controls.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnDelete() As LinkButton
            Dim link As New LinkButton()
            Me.btnDelete = link
            link.TemplateControl = Me
            link.ApplyStyleSheetSkin(Me)
            link.ID = "btnDelete"
            ' The click returns the confirm result, so choosing Cancel stops the postback and
            ' btnDelete_Click never runs.
            link.OnClientClick = "javascript:return confirm('确定要删除吗？');"
            Dim parser As IParserAccessor = link
            parser.AddParsedSubObject(New LiteralControl("删除"))
            ' Removing the handler before adding it prevents a double subscription if this builder
            ' runs again on the same instance.
            RemoveHandler link.Click, AddressOf Me.btnDelete_Click
            AddHandler link.Click, AddressOf Me.btnDelete_Click
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlHyperLinkAdd() As HyperLink
            Dim link As New HyperLink()
            Me.HyperLinkAdd = link
            link.TemplateControl = Me
            link.ApplyStyleSheetSkin(Me)
            link.ID = "HyperLinkAdd"
            ' Only the text is set here, with no NavigateUrl, so the link target comes from
            ' whatever is assigned through the HyperLinkAdd field.
            link.Text = "新增投票项目"
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent3(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The checkAll input calls checkFan, which is defined in the script written after the
            ' grid; both must render on the page for select-all to work.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     <input type=""checkbox"" id=""checkAll""  onclick=""checkFan(this);""/><label for=""checkAll"">全选</label> ┊" & vbCrLf & "    "))
            Dim deleteLink As LinkButton = __BuildControlbtnDelete()
            parser.AddParsedSubObject(deleteLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    |" & vbCrLf & "    "))
            Dim addLink As HyperLink = __BuildControlHyperLinkAdd()
            parser.AddParsedSubObject(addLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As CheckBox
            ' This check box is not stored in a page field, because the template is instantiated
            ' once per grid row; each row's box is reached by the ID CheckBox1 within that row.
            Dim box As New CheckBox()
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "CheckBox1"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim box As CheckBox = __BuildControl__control5()
            parser.AddParsedSubObject(box)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As TableItemStyle)
            ' Centers the select column and fixes its width at 30 pixels.
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.Width = New Unit(30.0R, UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As TemplateField
            Dim field As New TemplateField()
            ' No value-extraction method is passed (Nothing), so the template supplies no two-way
            ' bound values; a row's check state is read from the control itself.
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control4), Nothing)
            field.HeaderText = "选择"
            __BuildControl__control6(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As BoundField
            Dim field As New BoundField()
            ' Binds to the ItemCode property of each data item; with AutoGenerateColumns off, only
            ' the columns declared here appear.
            field.DataField = "ItemCode"
            field.HeaderText = "编号"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As BoundField
            Dim field As New BoundField()
            field.DataField = "ItemName"
            field.HeaderText = "名称"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As Literal
            Dim lit As New Literal()
            lit.TemplateControl = Me
            ' LiteralEnable gets no text or binding here; each row's copy is reached by this ID
            ' within its row.
            lit.ID = "LiteralEnable"
            Return lit
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim lit As Literal = __BuildControl__control11()
            parser.AddParsedSubObject(lit)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            ' Centers the enabled column and fixes its width at 140 pixels.
            __ctrl.Width = New Unit(140.0R, UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control10), Nothing)
            field.HeaderText = "启用"
            __BuildControl__control12(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As HyperLink
            Dim link As New HyperLink()
            link.TemplateControl = Me
            link.ApplyStyleSheetSkin(Me)
            ' The edit link has text but no URL here, so its target has to be set on each row's
            ' copy, which is found by the ID HyperLinkEdit.
            link.ID = "HyperLinkEdit"
            link.Text = "修改"
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As LinkButton
            Dim link As New LinkButton()
            link.TemplateControl = Me
            link.ApplyStyleSheetSkin(Me)
            link.ID = "LinkButtonDelte"
            ' Inside a GridView, a button with CommandName Delete raises RowCommand with that
            ' name, which reaches GridView1_RowCommand, and the grid also treats it as its
            ' built-in row delete command.
            link.CommandName = "Delete"
            Dim parser As IParserAccessor = link
            parser.AddParsedSubObject(New LiteralControl("删除"))
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl("               " & vbCrLf & "                    "))
            Dim editLink As HyperLink = __BuildControl__control15()
            parser.AddParsedSubObject(editLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim deleteLink As LinkButton = __BuildControl__control16()
            parser.AddParsedSubObject(deleteLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control17(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            ' Gives the action column the same centered 140-pixel layout as the enabled column.
            __ctrl.Width = New Unit(140.0R, UnitType.Pixel)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As TemplateField
            Dim field As New TemplateField()
            field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control14), Nothing)
            field.HeaderText = "操作"
            __BuildControl__control17(field.ItemStyle)
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As DataControlFieldCollection)
            ' The column order fixed here is index 0 select, 1 code, 2 name, 3 enabled, 4 actions;
            ' any code that reads row cells by index depends on it.
            Dim selectField As TemplateField = __BuildControl__control3()
            __ctrl.Add(selectField)
            Dim codeField As BoundField = __BuildControl__control7()
            __ctrl.Add(codeField)
            Dim nameField As BoundField = __BuildControl__control8()
            __ctrl.Add(nameField)
            Dim enableField As TemplateField = __BuildControl__control9()
            __ctrl.Add(enableField)
            Dim actionField As TemplateField = __BuildControl__control13()
            __ctrl.Add(actionField)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlGridView1() As Tordevik.Control.GridView
            Dim grid As New Tordevik.Control.GridView()
            Me.GridView1 = grid
            grid.TemplateControl = Me
            grid.ApplyStyleSheetSkin(Me)
            grid.ID = "GridView1"
            ' With auto-generation off, only the five declared columns render, whatever properties
            ' the bound data has.
            grid.AutoGenerateColumns = False
            Dim keyNames(0) As String
            ' With DataKeyNames set to ItemId, each row's DataKeys entry carries that item's
            ' ItemId after binding, so handlers can identify a row without showing the id in a
            ' column.
            keyNames(0) = "ItemId"
            grid.DataKeyNames = keyNames
            grid.CssClass = "tab"
            grid.HeaderStyle.CssClass = "head"
            grid.Width = New Unit(100.0R, UnitType.Percentage)
            __BuildControl__control2(grid.Columns)
            ' Both grid events get the remove-then-add guard, so each handler runs once per event.
            RemoveHandler grid.RowCommand, AddressOf Me.GridView1_RowCommand
            AddHandler grid.RowCommand, AddressOf Me.GridView1_RowCommand
            RemoveHandler grid.RowDataBound, AddressOf Me.GridView1_RowDataBound
            AddHandler grid.RowDataBound, AddressOf Me.GridView1_RowDataBound
            Return grid
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent4(ByVal __ctrl As Control)
            Dim grid As Tordevik.Control.GridView = __BuildControlGridView1()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(grid)
            ' A render delegate makes the container render through __RenderContent4 instead of its
            ' default child rendering, so the grid appears only because that method renders it.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent4))
        End Sub

        Private Sub __RenderContent4(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            __w.Write(vbCrLf & "    ")
            ' Controls(0) is the grid, the only child added in the builder; inserting another
            ' control before it would change what renders here.
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & vbCrLf & "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & vbCrLf & "        function checkFan(obj) {" & vbCrLf & "            var table = $get(""")
            ' The grid's ClientID is written into the script so that $get finds the rendered
            ' table; the ID is read at render time, when the naming containers from the master
            ' page are known.
            __w.Write(Me.GridView1.ClientID)
            ' The rest of the checkFan script comes from the page's UTF-8 string resource at the
            ' given offset and length, so it depends on SetStringResourcePointer having run in
            ' FrameworkInitialize.
            MyBase.WriteUTF8ResourceString(__w, 418622, 263, True)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent5(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' The pages region holds only a line break, so no pager markup comes from this page.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_comment_voteitemlist_aspx)
            __ctrl.Title = ""
            ' The master page path is relative to this page's folder, so it resolves to
            ' ~/admin/list.master.
            __ctrl.MasterPageFile = "../list.master"
            Me.InitializeCulture()
            ' The five builders are keyed by placeholder IDs, including the spelling seahchbox,
            ' and each key must match a ContentPlaceHolder ID in the master page.
            MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("seahchbox", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            MyBase.AddContentTemplate("menu", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent3)))
            MyBase.AddContentTemplate("contentlist", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent4)))
            MyBase.AddContentTemplate("pages", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent5)))
            Dim parser As IParserAccessor = __ctrl
            ' These five line-break literals are the whitespace between the page's content blocks.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The resource pointer must be set before the tree is built, because the menu and grid
            ' regions read markup from it.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' The page framework uses this per-type value when validating view state, so changing
            ' it invalidates view state posted from earlier renders.
            Return -85487544
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Passes the request straight to the base page pipeline.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
