Namespace register

    ''' <summary>
    ''' ~/register/register.aspx: shows the site's register template; registers a member from the form posted to it (username, password, repassword, email
    ''' and code, the code that admin/antibot.ashx last drew for this session, which serves one try only) while the
    ''' settings keep registration open. Where the settings ask for activation by mail, the new member waits for the
    ''' link of the activation mail.
    ''' </summary>
    Partial Public Class register
        Inherits System.Web.UI.Page

        Private Sub register_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Request.HttpMethod <> "POST" Then
                Response.Write(FrontTemplate.Text(Me, "register.tordevik", Function(name) Nothing))
                Return
            End If
            Dim code As String = TryCast(Session(Manage.antibot.SessionKey), String)
            Session.Remove(Manage.antibot.SessionKey)
            Dim email As String = Trim(Request.Form("email"))
            Dim status As MembershipModule.UserCreateUpdateStatus
            If Setting("RadioButtonListAllowRegister", "1") = "0" Then
                Response.Write("网站已关闭注册")
            ElseIf code Is Nothing OrElse Not String.Equals(Trim(Request.Form("code")), code, StringComparison.OrdinalIgnoreCase) Then
                Response.Write("验证码不正确")
            ElseIf Request.Form("password") <> Request.Form("repassword") Then
                Response.Write("两次输入的密码不一致")
            ElseIf Len(Request.Form("password")) < MinPasswordLength() Then
                Response.Write("密码至少要" & MinPasswordLength() & "位")
            ElseIf Not Text.RegularExpressions.Regex.IsMatch(email, "^[^@\s]+@[^@\s]+$") Then
                Response.Write("电子邮件不正确")
            Else
                Dim activate As Boolean = CBool(Setting("chkActiveEmail", "False"))
                Dim user As MembershipModule.Entity.UserInfo = New MembershipModule.BLL.Users().CreateUser(Trim(Request.Form("username")), Request.Form("password"), email, "", "", Not activate, Request.UserHostAddress, status)
                Select Case status
                    Case MembershipModule.UserCreateUpdateStatus.Created
                        If activate Then RegisterMail.Send(user, "txtEmailTitle", "激活您的帐号", "txtEmailContent", "activeuser.aspx", Request)
                        Response.Redirect("register_success.aspx")
                    Case MembershipModule.UserCreateUpdateStatus.DuplicateUserName
                        Response.Write("用户名已被注册")
                    Case Else
                        Response.Write("用户名不正确")
                End Select
            End If
        End Sub

    End Class

End Namespace
