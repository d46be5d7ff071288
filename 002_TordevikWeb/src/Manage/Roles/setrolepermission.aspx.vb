' On first load, the page builds the rights form from module rows and operation rows.
' IsAdminModule picks the admin menu or the front menu for every Roles, Modules and
' ModuleOperations call. The check boxes are plain HTML inputs written into the tree and the
' repeater, not server controls, so btnOk_Click reads them from Request.Form by name and the form
' is not rebuilt on postback. heldOperations must be filled before the repeater binds, because
' ItemDataBound reads it.
Namespace Manage.Roles

    ''' <summary>
    ''' ~/admin/Roles/setrolepermission.aspx?roleid=ID: the admin menu's pages the role may open (the
    ''' rights of the left tree and of Base's check), a tree of groups and pages each with a check box,
    ''' and the pages' operations (a repeater item a page); the ticked rows and operations (boxes moduleId
    ''' and operationId) replace the role's rights.
    ''' </summary>
    Public Class setrolepermission
        Inherits Base

        Protected WithEvents LiteralRoleName As Literal
        Protected WithEvents btnBack As LinkButton
        Protected WithEvents btnOk As LinkButton
        Protected WithEvents hidModuleIds As HtmlInputHidden
        Protected WithEvents hidOperationIds As HtmlInputHidden
        Protected WithEvents repeater As Repeater
        Protected WithEvents tree As Tordevik.Control.TreeView

        ''' <summary>The menu whose rights the page sets: the admin menu here.</summary>
        Protected Overridable ReadOnly Property IsAdminModule As Boolean
            Get
                ' Passed to every Roles, Modules and ModuleOperations call on the page.
                Return True
            End Get
        End Property

        ''' <summary>
        ''' Val turns a missing or non-numeric roleid into 0.
        ''' </summary>
        Private ReadOnly Property RoleId As Integer
            Get
                Return Val(Request.QueryString("roleid"))
            End Get
        End Property

        ''' <summary>
        ''' Set only on first load; the repeater is bound only then, so the postback handlers never
        ''' read it.
        ''' </summary>
        Private heldOperations() As Integer

        Private Sub setrolepermission_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' Postbacks keep the tree and repeater as they were rendered, and the ticks come back
            ' through Request.Form.
            If IsPostBack Then Return
            Dim roles As New Tordevik.MembershipModule.BLL.Roles()
            Dim role As DataRow = roles.GetRole(RoleId)
            ' An unknown role goes back to the list.
            If role Is Nothing Then Response.Redirect("list.aspx")
            LiteralRoleName.Text = Server.HtmlEncode(role("RoleName"))
            ' These are the role's current module ids, used to pre-tick the tree.
            Dim held() As Integer = roles.GetModuleIds(RoleId, IsAdminModule)
            Dim menu As DataRow() = New Tordevik.MembershipModule.BLL.Modules().GetModules(IsAdminModule).Rows.Cast(Of DataRow)().ToArray()
            ' Rows with ParentId 0 become the top-level groups.
            For Each group As DataRow In menu.Where(Function(row) row("ParentId") = 0)
                Dim node As TreeNode = CheckNode(group, held)
                ' Only rows whose parent is a group are placed, so the tree is two levels deep and
                ' rows under a page are not shown.
                For Each page As DataRow In menu.Where(Function(row) row("ParentId") = group("ModuleId"))
                    node.ChildNodes.Add(CheckNode(page, held))
                Next
                tree.Nodes.Add(node)
            Next
            ' Must precede DataBind, since each bound item checks its operations against this
            ' array.
            heldOperations = roles.GetOperationIds(RoleId, IsAdminModule)
            ' Select() takes every operation row, and grouping by ModuleId makes one repeater item
            ' for each module that has operations.
            repeater.DataSource = New Tordevik.MembershipModule.BLL.ModuleOperations().GetOperations(IsAdminModule).Select().GroupBy(Function(row) row("ModuleId"))
            repeater.DataBind()
        End Sub

        Private Sub repeater_ItemDataBound(ByVal sender As Object, ByVal e As RepeaterItemEventArgs) Handles repeater.ItemDataBound
            Dim operations As IGrouping(Of Object, DataRow) = e.Item.DataItem
            ' Items without a data item, such as a header or footer, get nothing.
            If operations Is Nothing Then Return
            ' The module name is taken from the group's first row, since every row in a group
            ' shares the module. Names are encoded, and held operations are pre-ticked.
            CType(e.Item.FindControl("childs"), Literal).Text = "<tr><td>" & Server.HtmlEncode(operations.First()("ModuleName")) & "</td><td>" &
                String.Join(" ", operations.Select(Function(row) String.Format("<input type=""checkbox"" name=""operationId"" value=""{0}""{1} />{2}", row("OperationId"),
                    If(heldOperations.Contains(row("OperationId")), " checked=""checked""", ""), Server.HtmlEncode(row("OperationName"))))) & "</td></tr>"
        End Sub

        ''' <summary>The ids of the boxes named <paramref name="name"/> that the browser sent ticked.</summary>
        Private Function Ids(ByVal name As String) As IEnumerable(Of Integer)
            ' Ticked boxes that share a name arrive as one comma-joined value; for example,
            ' moduleId 3 and 7 give "3,7", which becomes {3, 7}, and no ticks give Nothing, which
            ' becomes an empty sequence.
            Return If(Request.Form(name), "").Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(id) CInt(id))
        End Function

        Private Function CheckNode(ByVal row As DataRow, ByVal held() As Integer) As TreeNode
            ' The box's value is the module id, so Ids("moduleId") recovers the ticked modules.
            Return New TreeNode(String.Format("<input type=""checkbox"" name=""moduleId"" value=""{0}""{1} />{2}", row("ModuleId"),
                If(held.Contains(row("ModuleId")), " checked=""checked""", ""), Server.HtmlEncode(row("ModuleName"))))
        End Function

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            Dim roles As New Tordevik.MembershipModule.BLL.Roles()
            ' Replaces the role's modules, then its operations, with exactly the ticked ids;
            ' ticking none leaves the role with none.
            roles.SetModules(RoleId, IsAdminModule, Ids("moduleId"))
            roles.SetOperations(RoleId, IsAdminModule, Ids("operationId"))
            Response.Redirect("list.aspx")
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("list.aspx")
        End Sub

    End Class

    ''' <summary>~/admin/Roles/setfrontrolepermission.aspx?roleid=ID: as <see cref="setrolepermission"/>, for the front menu.</summary>
    Public Class setfrontrolepermission
        Inherits setrolepermission

        ''' <summary>
        ''' Switches every call in the base page to the front menu; everything else is inherited
        ''' unchanged.
        ''' </summary>
        Protected Overrides ReadOnly Property IsAdminModule As Boolean
            Get
                Return False
            End Get
        End Property

    End Class

End Namespace
