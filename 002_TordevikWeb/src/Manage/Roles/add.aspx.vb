' Creates a role after checking that its trimmed name is not taken, then returns to the role list.
' The administrative flag comes from the isManage check box.
Namespace Manage.Roles

    ''' <summary>~/admin/Roles/add.aspx: a new role (its name not yet taken), then back to the list.</summary>
    Public Class add
        Inherits Base

        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents btnOk As Tordevik.Control.Button
        Protected WithEvents isManage As CheckBox
        Protected WithEvents summary1 As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtDescrible As TextBox
        Protected WithEvents txtRoleName As Tordevik.Control.TextBox
        Protected WithEvents txtRoleNameTip As HtmlGenericControl

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Stops when the page's validators fail.
            If Not Page.IsValid Then Return
            Dim roles As New Tordevik.MembershipModule.BLL.Roles()
            ' The check and the create both use the trimmed name, so "Editors " and "Editors"
            ' count as the same name.
            If roles.RoleExists(txtRoleName.Text.Trim()) Then ShowMessage("新增用户组", "用户组名称已经存在", "add.aspx")
            ' The description is stored as typed, without trimming.
            roles.CreateRole(txtRoleName.Text.Trim(), txtDescrible.Text, isManage.Checked)
            Response.Redirect("list.aspx")
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("list.aspx")
        End Sub

    End Class

End Namespace
