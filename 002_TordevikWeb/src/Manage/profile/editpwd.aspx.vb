' Lets the signed-in user change their own password. btnOk_Click runs after the page's validators
' and checks the old password against CurrentUser's name. Only after that check does it write the
' new password by user id. btnBack returns to the profile view.
Namespace Manage.profile

    ''' <summary>~/admin/profile/editpwd.aspx: the signed-in user changes the password, giving the old one.</summary>
    Public Class editpwd
        Inherits Base

        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer2 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer3 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents btnOk As Tordevik.Control.Button
        Protected WithEvents summary1 As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtOldPwd As TextBox
        Protected WithEvents txtOldPwdTip As HtmlGenericControl
        Protected WithEvents txtPassword As TextBox
        Protected WithEvents txtPasswordTip As HtmlGenericControl
        Protected WithEvents txtRePassword As TextBox
        Protected WithEvents txtRePasswordTip As HtmlGenericControl

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            Dim users As New Tordevik.MembershipModule.BLL.Users()
            ' A wrong old password leaves the stored password unchanged and puts the hint beside
            ' the old-password box instead of showing a message page.
            If Not users.ValidateUser(CurrentUser.UserName, txtOldPwd.Text) Then
                txtOldPwdTip.InnerText = "请填写正确的旧密码"
                Return
            End If
            ' The new password is stored by user id, and ShowMessage then reports success with a
            ' link back to this page.
            users.SetPassword(CurrentUser.UserId, txtPassword.Text)
            ShowMessage("修改成功", "密码已修改。", "editpwd.aspx")
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("viewbaseinfo.aspx")
        End Sub

    End Class

End Namespace
