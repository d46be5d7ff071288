' Shows and sets the roles of the users in UserIds, which a subclass can override together with
' ShowUsers. The first request binds the front and back role lists and checks the roles already
' held. The OK handler collects the checked items of both lists and passes that one set to
' SetRolesOfUser for each user, then reports success.
Namespace Manage.Users

    ''' <summary>~/admin/Users/setuserinroles.aspx?userId=N: the user's front-end and back-end roles, checked and set.</summary>
    Public Class setuserinroles
        Inherits Base

        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents btnOk As Tordevik.Control.Button
        Protected WithEvents chkListBack As CheckBoxList
        Protected WithEvents chkListFront As CheckBoxList
        Protected WithEvents lblUser As Literal
        Protected WithEvents summary1 As Tordevik.Control.Validator.ValidatorSummary

        ''' <summary>The users whose roles the page sets.</summary>
        Protected Overridable ReadOnly Property UserIds As Integer()
            Get
                Return {GetInt("userId", 0)}
            End Get
        End Property

        Private Sub setuserinroles_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' Binding only on the first request keeps the posted check states, since rebinding on
            ' a postback would reset them before btnOk_Click reads them.
            If IsPostBack Then Return
            Dim roles As New Tordevik.MembershipModule.BLL.Roles()
            Dim users As New Tordevik.MembershipModule.BLL.Users()
            ' Ids with no user are skipped, so the label names only the users that were found.
            Dim names As String() = UserIds.Select(Function(id) users.GetUserInfo(id)).Where(Function(user) user IsNot Nothing).Select(Function(user) HttpUtility.HtmlEncode(user.UserName)).ToArray()
            ShowUsers(String.Join(", ", names))
            ' Held roles are preselected only for a single user; with ids {3, 7}, held is empty
            ' and every box starts unchecked.
            Dim held() As Integer = If(UserIds.Length = 1, roles.GetRoleIdsForUser(UserIds(0)), New Integer() {})
            For Each list In {chkListFront, chkListBack}
                ' False fills the front list and True the back one, chosen by which list the loop
                ' is on.
                list.DataSource = roles.GetRolesOfKind(list Is chkListBack)
                list.DataTextField = "RoleName"
                list.DataValueField = "RoleId"
                list.DataBind()
                ' This runs after DataBind has created the items; a role id found in held, such as
                ' 2 in {2, 5}, checks its box.
                For Each item As ListItem In list.Items
                    item.Selected = held.Contains(CInt(item.Value))
                Next
            Next
        End Sub

        Protected Overridable Sub ShowUsers(ByVal names As String)
            lblUser.Text = names
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            Dim roleIds() As Integer = chkListFront.Items.Cast(Of ListItem)().Concat(chkListBack.Items.Cast(Of ListItem)()).Where(Function(item) item.Selected).Select(Function(item) CInt(item.Value)).ToArray()
            Dim roles As New Tordevik.MembershipModule.BLL.Roles()
            For Each userId As Integer In UserIds
                roles.SetRolesOfUser(userId, roleIds)
            Next
            ShowMessage("设置成功", "用户组已设置。", "list.aspx")
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("list.aspx")
        End Sub

    End Class

End Namespace
