Namespace register

    ''' <summary>
    ''' The registration settings (admin's Settings/registersetting.aspx) and the mails of registration and of a
    ''' forgotten password: a mail's title and HTML body come from the settings, where {@username}, {@email},
    ''' {@passwordQuestion} and {@code} stand for the user's; the code is made from the user's password hash and
    ''' salt, so a link (username and code) no longer opens once the password has been reset.
    ''' </summary>
    Public Module RegisterMail

        ''' <summary>The registration setting of the control <paramref name="controlId"/>, or <paramref name="unset"/> when none was saved.</summary>
        Public Function Setting(ByVal controlId As String, ByVal unset As String) As String
            Return New Config.Settings().GetValue("registersetting." & controlId, unset)
        End Function

        ''' <summary>The shortest password that registration and a reset take: the setting, and never under Users.MinPasswordLength, which a user's password needs.</summary>
        Public Function MinPasswordLength() As Integer
            Return Math.Max(MembershipModule.BLL.Users.MinPasswordLength, CInt(Val(Setting("txtPasswordLenth", "6"))))
        End Function

        ''' <summary>What is wrong with the new password that the form posts twice (password, repassword), or Nothing.</summary>
        Public Function PasswordMistake(ByVal form As Specialized.NameValueCollection) As String
            If form("password") <> form("repassword") Then Return "两次输入的密码不一致"
            If Len(form("password")) < MinPasswordLength() Then Return "密码至少要" & MinPasswordLength() & "位"
            Return Nothing
        End Function

        Private Function Code(ByVal row As DataRow) As String
            Using sha As Security.Cryptography.SHA256 = Security.Cryptography.SHA256.Create()
                Return BitConverter.ToString(sha.ComputeHash(Encoding.UTF8.GetBytes(CStr(row("PasswordSalt")) & CStr(row("Password"))))).Replace("-", "")
            End Using
        End Function

        ''' <summary>The id of the user whose link (query string username and code) the request carries, or 0.</summary>
        Public Function LinkedUserId(ByVal request As HttpRequest) As Integer
            Dim user As MembershipModule.Entity.UserInfo = New MembershipModule.BLL.Users().GetUserInfo(If(request.QueryString("username"), ""))
            If user Is Nothing OrElse Code(New MembershipModule.BLL.Users().GetUserRow(user.UserId)) <> request.QueryString("code") Then Return 0
            Return user.UserId
        End Function

        ''' <summary>
        ''' Mails the user the title and body of the settings <paramref name="titleId"/> and <paramref name="bodyId"/>;
        ''' where none was saved, <paramref name="title"/> and a link to <paramref name="page"/> beside the requested page.
        ''' </summary>
        Public Sub Send(ByVal user As MembershipModule.Entity.UserInfo, ByVal titleId As String, ByVal title As String, ByVal bodyId As String, ByVal page As String, ByVal request As HttpRequest)
            Dim link As String = New Uri(request.Url, page).AbsoluteUri & "?username={@username}&code={@code}"
            Dim row As DataRow = New MembershipModule.BLL.Users().GetUserRow(user.UserId)
            Using message As New Net.Mail.MailMessage()
                message.To.Add(user.Email)
                message.Subject = Setting(titleId, title)
                message.Body = Setting(bodyId, "{@username}：<a href='" & link & "'>" & link & "</a>") _
                    .Replace("{@username}", HttpUtility.HtmlEncode(user.UserName)).Replace("{@email}", HttpUtility.HtmlEncode(user.Email)) _
                    .Replace("{@passwordQuestion}", HttpUtility.HtmlEncode(CStr(row("PasswordQuestion")))).Replace("{@code}", Code(row))
                message.IsBodyHtml = True
                Call New Net.Mail.SmtpClient().Send(message)
            End Using
        End Sub

    End Module

End Namespace
