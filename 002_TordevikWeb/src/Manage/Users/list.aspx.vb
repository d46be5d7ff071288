' Searches users by field, key and role, shows one page of them at a time, and runs commands on a
' single row or on the checked rows. The search criteria travel in the query string: btnSearch
' redirects with them and the first load reads them back, so paging and commands later reuse the
' restored controls. Every change goes through the one Users instance and ends with BindUsers,
' which queries again and recomputes the page.
Namespace Manage.Users

    ''' <summary>~/admin/Users/list.aspx: the users, found by a key in a field and by role, a page at a time, with
    ''' the work on the checked users (delete, lock, unlock, approve, roles) and on one user (its row's menu).</summary>
    Public Class list
        Inherits Base

        Protected WithEvents btnActive As LinkButton
        Protected WithEvents btnCreateUser As HtmlAnchor
        Protected WithEvents btnDelete As LinkButton
        Protected WithEvents btnLock As LinkButton
        Protected WithEvents btnSearch As Button
        Protected WithEvents btnUnLock As LinkButton
        Protected WithEvents groupList As DropDownList
        Protected WithEvents linkBatch As LinkButton
        Protected WithEvents txtKey As TextBox
        Protected WithEvents useDetail As DropDownList
        Protected WithEvents userList As Tordevik.Control.GridView
        Protected WithEvents userPage As Wuqi.Webdiyer.AspNetPager

        ''' <summary>
        ''' Shared by all handlers of a request; each change uses it, and BindUsers re-queries with
        ''' it.
        ''' </summary>
        Private ReadOnly users As New Tordevik.MembershipModule.BLL.Users()

        Private Sub list_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            groupList.DataSource = New Tordevik.MembershipModule.BLL.Roles().GetRoles()
            groupList.DataTextField = "RoleName"
            groupList.DataValueField = "RoleId"
            groupList.DataBind()
            ' Index 0, with value 0, stands for every role.
            groupList.Items.Insert(0, New ListItem("所有用户组", "0"))
            ' An absent parameter is Nothing, which clears the selection and leaves the first item
            ' selected.
            useDetail.SelectedValue = Request.QueryString("field")
            groupList.SelectedValue = Request.QueryString("roleId")
            txtKey.Text = Request.QueryString("key")
            BindUsers()
        End Sub

        Private Sub BindUsers()
            Dim table As DataTable = users.GetUsers(CInt(useDetail.SelectedValue), txtKey.Text.Trim(), CInt(groupList.SelectedValue))
            ' RecordCount is set before PageCount and the page's rows are read.
            userPage.RecordCount = table.Rows.Count
            ' Pages in memory from the full result. With PageSize 20 and 45 rows, PageCount is 3,
            ' and page 3 skips 40 and takes 5. Min keeps the index within PageCount. With no rows
            ' it is 0, so the skip is negative, LINQ treats it as 0, and the list comes out empty.
            ' The projection keeps UserId, which the row handlers read.
            userList.DataSource = table.Rows.Cast(Of DataRow)().Skip((Math.Min(userPage.CurrentPageIndex, userPage.PageCount) - 1) * userPage.PageSize).Take(userPage.PageSize).Select(
                Function(row) New With {.UserId = row("UserId"), .UserName = row("UserName"), .Email = row("Email"), .CreateDate = row("CreateDate"), .LastLoginDate = row("LastLoginDate")}).ToList()
            userList.DataBind()
        End Sub

        Protected Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' The key is URL-encoded, while field and roleId are list values. list_Load restores
            ' all three from this address.
            Response.Redirect("list.aspx?field=" & useDetail.SelectedValue & "&roleId=" & groupList.SelectedValue & "&key=" & Server.UrlEncode(txtKey.Text))
        End Sub

        Protected Sub userPage_PageChanging(ByVal src As Object, ByVal e As Wuqi.Webdiyer.PageChangingEventArgs)
            BindUsers()
        End Sub

        Protected Sub roleList_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            ' Runs one role query per row; the names are joined with ", " and HTML-encoded.
            CType(e.Row.FindControl("lblUserRoles"), Literal).Text = HttpUtility.HtmlEncode(String.Join(", ", New Tordevik.MembershipModule.BLL.Roles().GetRoleNamesForUser(CInt(DataBinder.Eval(e.Row.DataItem, "UserId")))))
        End Sub

        Protected Sub roleList_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            ' Commands from outside a data row have no GridViewRow container and are ignored.
            Dim row As GridViewRow = TryCast(CType(e.CommandSource, System.Web.UI.Control).NamingContainer, GridViewRow)
            If row Is Nothing Then Return
            Dim userId As Integer = CInt(userList.DataKeys(row.RowIndex).Value)
            ' The two score addresses already carry a query string, so they end with "&". For user
            ' 7, AddScoreItem becomes addminusscore.aspx?type=add&userId=7 and ViewItem becomes
            ' viewuser.aspx?userId=7.
            Dim pages As New Dictionary(Of String, String) From {
                {"ViewItem", "viewuser.aspx"}, {"EditItem", "edituser.aspx"}, {"SetRoleItem", "setuserinroles.aspx"}, {"ScoreItem", "viewscore.aspx"},
                {"AddScoreItem", "addminusscore.aspx?type=add&"}, {"DeleteScoreItem", "addminusscore.aspx?type=minus&"}, {"SetEmialItem", "sendmail.aspx"}, {"AddValueItem", "../PointCard/usecard.aspx"}}
            If pages.ContainsKey(e.CommandName) Then
                Dim url As String = pages(e.CommandName)
                ' Response.Redirect ends the request, so these commands never reach the Select
                ' below.
                Response.Redirect(url & If(url.EndsWith("&"), "", "?") & "userId=" & userId)
            End If
            Select Case e.CommandName
                Case "ActiveItem" : users.UpdateUser(userId, New Dictionary(Of String, Object) From {{"IsApproved", True}})
                Case "LockItem" : users.UpdateUser(userId, New Dictionary(Of String, Object) From {{"IsLockedOut", True}})
                Case "UnLocktem" : users.UpdateUser(userId, New Dictionary(Of String, Object) From {{"IsLockedOut", False}})
                Case "DelItem" : users.DeleteUser(userId)
                ' Sends the activation mail built from the two named template settings, linking to
                ' the register activation page.
                Case "SetJiHuoEmialItem" : register.RegisterMail.Send(users.GetUserInfo(userId), "txtEmailTitle", "激活您的帐号", "txtEmailContent", "../../register/activeuser.aspx", Request)
            End Select
            ' Runs after any other command, known or not, so the grid shows the change.
            BindUsers()
        End Sub

        ''' <summary>The users whose rows are checked.</summary>
        Private Function CheckedUserIds() As Integer()
            ' Data keys come back as Objects and are converted to user ids.
            Return CheckedKeys(userList).ConvertAll(Function(key) CInt(key)).ToArray()
        End Function

        ''' <summary>
        ''' Makes one update per checked user, each carrying only the given column.
        ''' </summary>
        Private Sub UpdateChecked(ByVal column As String, ByVal value As Boolean)
            For Each userId As Integer In CheckedUserIds()
                users.UpdateUser(userId, New Dictionary(Of String, Object) From {{column, value}})
            Next
            BindUsers()
        End Sub

        Protected Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs)
            For Each userId As Integer In CheckedUserIds()
                users.DeleteUser(userId)
            Next
            BindUsers()
        End Sub

        Protected Sub btnLock_Click(ByVal sender As Object, ByVal e As EventArgs)
            UpdateChecked("IsLockedOut", True)
        End Sub

        Protected Sub btnUnLock_Click(ByVal sender As Object, ByVal e As EventArgs)
            UpdateChecked("IsLockedOut", False)
        End Sub

        Protected Sub btnActive_Click(ByVal sender As Object, ByVal e As EventArgs)
            UpdateChecked("IsApproved", True)
        End Sub

        Protected Sub linkBatch_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Passes the ids as a comma list, such as 3,8,12; with none checked, userIds is empty.
            Response.Redirect("setrolesbatch.aspx?userIds=" & String.Join(",", CheckedUserIds()))
        End Sub

    End Class

End Namespace
