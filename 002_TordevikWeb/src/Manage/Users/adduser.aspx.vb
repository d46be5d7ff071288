' Creates a user through Users.CreateUser. Only when the returned status is Created does it store
' the safe email with a second update and show the success message. Any other status keeps the
' page open and writes a hint beside the user name or the password, so the entered values stay for
' another try. The client's address is passed along with the account data.
Namespace Manage.Users

    ''' <summary>~/admin/Users/adduser.aspx: makes a user; a name already taken is refused.</summary>
    Public Class adduser
        Inherits Base

        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer2 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer3 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer4 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer5 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents btnOk As Tordevik.Control.Button
        Protected WithEvents rblIsApproved As RadioButtonList
        Protected WithEvents summary1 As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtEmail As TextBox
        Protected WithEvents txtEmailTip As HtmlGenericControl
        Protected WithEvents txtPassword As TextBox
        Protected WithEvents txtPasswordAnswer As TextBox
        Protected WithEvents txtPasswordQuestion As TextBox
        Protected WithEvents txtPasswordTip As HtmlGenericControl
        Protected WithEvents txtRePassword As TextBox
        Protected WithEvents txtRePasswordTip As HtmlGenericControl
        Protected WithEvents txtSafeEmail As TextBox
        Protected WithEvents txtSafeEmailTip As HtmlGenericControl
        Protected WithEvents txtUserName As Tordevik.Control.TextBox
        Protected WithEvents txtUserNameTip As HtmlGenericControl

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            Dim users As New Tordevik.MembershipModule.BLL.Users()
            Dim status As Tordevik.MembershipModule.UserCreateUpdateStatus
            ' The approval list follows UserPage's convention, where "0" means approved.
            ' CreateUser fills in status.
            Dim user = users.CreateUser(txtUserName.Text.Trim(), txtPassword.Text, txtEmail.Text.Trim(), txtPasswordQuestion.Text, txtPasswordAnswer.Text, rblIsApproved.SelectedValue = "0", Request.UserHostAddress, status)
            Select Case status
                Case Tordevik.MembershipModule.UserCreateUpdateStatus.Created
                    ' The safe email is not among CreateUser's arguments, so it is written in a
                    ' separate update keyed by the new user's id.
                    users.UpdateUser(user.UserId, New Dictionary(Of String, Object) From {{"SafeEmail", txtSafeEmail.Text.Trim()}})
                    ShowMessage("添加成功", "用户 " & user.UserName & " 已添加。", "list.aspx")
                Case Tordevik.MembershipModule.UserCreateUpdateStatus.DuplicateUserName
                    txtUserNameTip.InnerText = "用户名已被占用"
                Case Tordevik.MembershipModule.UserCreateUpdateStatus.InvalidUserName
                    txtUserNameTip.InnerText = "用户名不能为空。"
                ' Any status other than the three named ones is reported as a password problem.
                Case Else
                    txtPasswordTip.InnerText = "请填写正确的密码"
            End Select
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("list.aspx")
        End Sub

    End Class

End Namespace
