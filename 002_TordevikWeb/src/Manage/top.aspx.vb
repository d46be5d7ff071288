Namespace Manage

    ''' <summary>~/admin/top.aspx: the signed-in user's name, the link back to the front site and the top menu: the admin menu's groups, each opening its pages in the left frame.</summary>
    Public Class top
        Inherits Base

        Protected WithEvents userName As Label
        Protected WithEvents HyperLinkReturnToFront As HyperLink
        Protected WithEvents siteManage As HtmlAnchor
        Protected WithEvents t_nav_menu As HtmlGenericControl

        Private Sub top_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            userName.Text = Server.HtmlEncode(CurrentUser.UserName)
            HyperLinkReturnToFront.NavigateUrl = "~/"
            HyperLinkReturnToFront.Target = "_blank"
            For Each group As DataRow In New Tordevik.MembershipModule.BLL.Modules().GetMenus(CurrentUser.UserId).Rows.Cast(Of DataRow)().Where(Function(row) row("ParentId") = 0)
                t_nav_menu.Controls.Add(New HtmlAnchor() With {.HRef = "left.aspx?id=" & group("ModuleId"), .Target = "leftFrame", .InnerText = group("ModuleName")})
            Next
        End Sub

    End Class

End Namespace
