Namespace register

    ''' <summary>~/register/forgetpassword.aspx: shows the site's forgetpassword template; mails a member who posts the user name and its e-mail a link to reset the password.</summary>
    Partial Public Class forgetpassword
        Inherits System.Web.UI.Page

        Private Sub forgetpassword_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Request.HttpMethod <> "POST" Then
                Response.Write(FrontTemplate.Text(Me, "forgetpassword.tordevik", Function(name) Nothing))
                Return
            End If
            Dim user As MembershipModule.Entity.UserInfo = New MembershipModule.BLL.Users().GetUserInfo(Trim(Request.Form("username")))
            If user Is Nothing OrElse Not String.Equals(user.Email, Trim(Request.Form("email")), StringComparison.OrdinalIgnoreCase) Then
                Response.Write("用户名或电子邮件不正确")
                Return
            End If
            RegisterMail.Send(user, "TextBoxForgetPaswordTitle", "重设您的密码", "TextBoxForgetPaswordBody", "resetpassword.aspx", Request)
            Response.Redirect("forgetpassword_mailsended.aspx")
        End Sub

    End Class

End Namespace
