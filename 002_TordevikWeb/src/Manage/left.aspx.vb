Namespace Manage

    ''' <summary>~/admin/left.aspx[?id=GROUP]: the tree of the admin menu (or of one group of it) that the user's roles may open; a page opens in the main frame (go).</summary>
    Public Class left
        Inherits Base

        Protected WithEvents browser As Tordevik.Control.TreeView

        Private Sub left_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Dim menu As DataRow() = New Tordevik.MembershipModule.BLL.Modules().GetMenus(CurrentUser.UserId).Rows.Cast(Of DataRow)().ToArray()
            Dim groupId As String = Request.QueryString("id")
            For Each group As DataRow In menu.Where(Function(row) row("ParentId") = 0 AndAlso (groupId Is Nothing OrElse row("ModuleId").ToString() = groupId))
                Dim node As New TreeNode(Server.HtmlEncode(group("ModuleName")))
                For Each page As DataRow In menu.Where(Function(row) row("ParentId") = group("ModuleId"))
                    node.ChildNodes.Add(New TreeNode(Server.HtmlEncode(page("ModuleName")), Nothing, Nothing, String.Format("javascript:go('{0}','{1}','{2}');",
                        HttpUtility.JavaScriptStringEncode(page("NavigateUrl")), HttpUtility.JavaScriptStringEncode(page("ModuleName")), HttpUtility.JavaScriptStringEncode(page("ResGuid"))), Nothing))
                Next
                browser.Nodes.Add(node)
            Next
        End Sub

    End Class

End Namespace
