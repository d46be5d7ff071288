Namespace register

    ''' <summary>
    ''' The mails of registration and of a forgotten password: each carries a link to a page of ~/register/ with the
    ''' user's id and a key made from the user's password hash and salt, so a link no longer opens once the password
    ''' has been reset.
    ''' </summary>
    Public Module RegisterMail

        Private Function Key(ByVal userId As Integer) As String
            Dim row As DataRow = New MembershipModule.BLL.Users().GetUserRow(userId)
            If row Is Nothing Then Return Nothing
            Using sha As Security.Cryptography.SHA256 = Security.Cryptography.SHA256.Create()
                Return BitConverter.ToString(sha.ComputeHash(Encoding.UTF8.GetBytes(CStr(row("PasswordSalt")) & CStr(row("Password"))))).Replace("-", "")
            End Using
        End Function

        ''' <summary>The id of the user whose link (query string id and key) the request carries, or 0.</summary>
        Public Function LinkedUserId(ByVal request As HttpRequest) As Integer
            Dim userId As Integer = CInt(Val(request.QueryString("id")))
            Dim userKey As String = Key(userId)
            Return If(userKey IsNot Nothing AndAlso userKey = request.QueryString("key"), userId, 0)
        End Function

        ''' <summary>Mails the user a link to <paramref name="page"/> (beside the requested page) through the SMTP server of the mail settings.</summary>
        Public Sub Send(ByVal user As MembershipModule.Entity.UserInfo, ByVal page As String, ByVal subject As String, ByVal text As String, ByVal request As HttpRequest)
            Dim link As New Uri(request.Url, page & "?id=" & user.UserId & "&key=" & Key(user.UserId))
            Using message As New Net.Mail.MailMessage()
                message.To.Add(user.Email)
                message.Subject = subject
                message.Body = user.UserName & "：" & vbCrLf & text & vbCrLf & link.AbsoluteUri
                Call New Net.Mail.SmtpClient().Send(message)
            End Using
        End Sub

    End Module

End Namespace
