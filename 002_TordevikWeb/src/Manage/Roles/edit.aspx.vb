' Edits a role's name and description, refusing a name that another role holds. The role id comes
' from the query string on every request, so it survives postbacks. The administrative flag is
' shown but not changed here.
Namespace Manage.Roles

    ''' <summary>~/admin/Roles/edit.aspx?roleid=ID: the role's name (not another role's) and description, then back to the list.</summary>
    Public Class edit
        Inherits Base

        Protected WithEvents LiteralIsAdmin As Literal
        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents btnOk As Tordevik.Control.Button
        Protected WithEvents summary1 As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtDescrible As TextBox
        Protected WithEvents txtRoleName As TextBox
        Protected WithEvents txtRoleNameOld As HiddenField
        Protected WithEvents txtRoleNameTip As HtmlGenericControl

        Private ReadOnly roles As New Tordevik.MembershipModule.BLL.Roles()

        ''' <summary>
        ''' Val turns a missing or non-numeric roleid into 0.
        ''' </summary>
        Private ReadOnly Property RoleId As Integer
            Get
                Return Val(Request.QueryString("roleid"))
            End Get
        End Property

        Private Sub edit_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' The fields are filled on first load only, so edits survive the postback.
            If IsPostBack Then Return
            Dim role As DataRow = roles.GetRole(RoleId)
            ' An unknown id goes back to the list.
            If role Is Nothing Then Response.Redirect("list.aspx")
            txtRoleName.Text = role("RoleName")
            ' The name as loaded is kept beside the editable one.
            txtRoleNameOld.Value = role("RoleName")
            txtDescrible.Text = role("Description")
            ' Shows the role's admin flag as yes or no text; it is not edited.
            LiteralIsAdmin.Text = If(role("IsAdminRole"), "是", "否")
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            ' Passing RoleId leaves the role itself out of the check, so saving with its own name
            ' passes. A clash sends the user back to this same role's edit page.
            If roles.RoleExists(txtRoleName.Text.Trim(), RoleId) Then ShowMessage("修改用户组", "用户组名已经存在", "edit.aspx?roleid=" & RoleId)
            ' Saves the trimmed name and the description as typed.
            roles.UpdateRole(RoleId, txtRoleName.Text.Trim(), txtDescrible.Text)
            Response.Redirect("list.aspx")
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("list.aspx")
        End Sub

    End Class

End Namespace
