Namespace Manage.SM

    ''' <summary>
    ''' ~/admin/Menu/adminmenulist.aspx (the code-behind of <see cref="Manage.Menu.adminmenulist"/>): the admin
    ''' menu, each root menu a repeater item whose rows (it and the rows under it) show in its "childs"
    ''' literal, each with a check box (moduleId) and links to add a row under it, edit, see, its operations
    ''' and delete; LinkButtonDelete deletes the checked rows.
    ''' </summary>
    Public Class AdminMenuList
        Inherits Base

        Protected WithEvents LinkButtonDelete As LinkButton
        Protected WithEvents linkLock As HtmlAnchor
        Protected WithEvents linkMenuAdd As HtmlAnchor
        Protected WithEvents linkMenuMove As HtmlAnchor
        Protected WithEvents linkUnLock As HtmlAnchor
        Protected WithEvents repeater As Repeater

        Private menu As DataRow()

        ''' <summary>The menu the page lists: the admin menu here.</summary>
        Protected Overridable ReadOnly Property IsAdminModule As Boolean
            Get
                Return True
            End Get
        End Property

        Private Sub AdminMenuList_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' The rows are built again on each request rather than carried in the view state.
            repeater.EnableViewState = False
            Bind()
        End Sub

        Private Sub Bind()
            menu = New Tordevik.MembershipModule.BLL.Modules().GetModules(IsAdminModule).Rows.Cast(Of DataRow)().ToArray()
            repeater.DataSource = menu.Where(Function(row) row("ParentId") = 0)
            repeater.DataBind()
        End Sub

        Private Sub repeater_ItemDataBound(ByVal sender As Object, ByVal e As RepeaterItemEventArgs) Handles repeater.ItemDataBound
            If e.Item.DataItem IsNot Nothing Then CType(e.Item.FindControl("childs"), Literal).Text = Rows(e.Item.DataItem, 0)
        End Sub

        ''' <summary>The row of <paramref name="row"/> and those of the rows under it.</summary>
        Private Function Rows(ByVal row As DataRow, ByVal depth As Integer) As String
            Dim list As String = IO.Path.GetFileName(Request.Path)
            Dim html As String = String.Format(
                "<tr><td><input type=""checkbox"" name=""moduleId"" value=""{0}"" /></td><td style=""padding-left:{1}em"">{2}</td><td>{3}</td><td>{4}</td><td>{5}</td><td>" &
                "<a href=""addmenu.aspx?moduleId={0}&amp;optionType={6}&amp;returnUrl={7}"">新增子菜单</a> <a href=""updatemenu.aspx?moduleId={0}&amp;returnUrl={7}"">修改</a> " &
                "<a href=""moduleright.aspx?moduleId={0}&amp;returnUrl={7}"">详细</a> <a href=""menuoperationlist.aspx?moduleId={0}"">操作项</a> " &
                "<a href=""menu.aspx?type=deletemenu&amp;menuIdList={0}&amp;returnUrl={7}"" onclick=""return confirm('确定要删除菜单吗');"">删除</a></td></tr>",
                row("ModuleId"), depth * 2, Server.HtmlEncode(row("ModuleName")), Server.HtmlEncode(row("NavigateUrl")), row("ShowOrder"),
                If(row("ModuleState"), "可用", "不可用"), If(IsAdminModule, "admin", "user"), list)
            For Each child As DataRow In menu.Where(Function(r) r("ParentId") = row("ModuleId"))
                html &= Rows(child, depth + 1)
            Next
            Return html
        End Function

        Protected Sub LinkButtonDelete_Click(ByVal sender As Object, ByVal e As EventArgs)
            Dim modules As New Tordevik.MembershipModule.BLL.Modules()
            For Each id As String In If(Request.Form.GetValues("moduleId"), New String() {})
                modules.DeleteModule(id)
            Next
            Bind()
        End Sub

    End Class

End Namespace
