' Lists all roles and handles the row buttons for editing, setting rights and deleting, plus
' deleting the ticked roles. Each row's buttons carry the role id as CommandArgument, and
' RowCommand dispatches on the command name. Every delete is followed by a full rebind of the
' grid.
Namespace Manage.Roles

    ''' <summary>~/admin/Roles/list.aspx: the roles, with their members' count; edit, rights (to the admin menu for an admin role, else to the front menu) and delete (one or the checked ones; system roles stay).</summary>
    Public Class list
        Inherits Base

        Protected WithEvents addRoles As HtmlAnchor
        Protected WithEvents btnDel As LinkButton
        Protected WithEvents roleList As Tordevik.Control.GridView

        Private ReadOnly roles As New Tordevik.MembershipModule.BLL.Roles()

        Private Sub list_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' Postbacks rebind only after a delete.
            If Not IsPostBack Then Bind()
        End Sub

        ''' <summary>
        ''' Binds every role, since the grid has no paging here.
        ''' </summary>
        Private Sub Bind()
            roleList.DataSource = roles.GetRoles()
            roleList.DataBind()
        End Sub

        ''' <summary>
        ''' Protected so that the page markup can reach it; each call asks Roles for one role's
        ''' member count.
        ''' </summary>
        Protected Function GetUsersCount(ByVal roleId As Integer) As Integer
            Return roles.GetUsersCount(roleId)
        End Function

        Protected Sub btnDel_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Each key from CheckedKeys is passed to DeleteRole as it stands.
            For Each key As Object In CheckedKeys(roleList)
                roles.DeleteRole(key)
            Next
            Bind()
        End Sub

        Protected Sub roleList_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            ' All three buttons of a row carry the same role id, so RowCommand reads it from
            ' CommandArgument whichever button is clicked.
            For Each id As String In {"linkEdit", "linkPermission", "LinkDelete"}
                CType(e.Row.FindControl(id), LinkButton).CommandArgument = DataBinder.Eval(e.Row.DataItem, "RoleId").ToString()
            Next
        End Sub

        Protected Sub roleList_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            ' Commands other than these three are ignored.
            Select Case e.CommandName
                Case "EditItem"
                    Response.Redirect("edit.aspx?roleid=" & e.CommandArgument)
                Case "SetPermission"
                    ' The role is looked up again to choose a rights page; for example, role 5
                    ' with IsAdminRole set goes to setrolepermission.aspx?roleid=5, and otherwise
                    ' to setfrontrolepermission.aspx?roleid=5.
                    Response.Redirect(If(roles.GetRole(e.CommandArgument)("IsAdminRole"), "setrolepermission.aspx", "setfrontrolepermission.aspx") & "?roleid=" & e.CommandArgument)
                Case "DeleteItem"
                    ' Rebinds so the deleted role leaves the grid.
                    roles.DeleteRole(e.CommandArgument)
                    Bind()
            End Select
        End Sub

    End Class

End Namespace
