' Mails one user from the admin list. On every request the load handler looks the user up by the
' userId query value and keeps the record in recipient, which the send handler later reads for the
' address. An unknown id shows a message that leads back to list.aspx. On the first request the
' user's name and address are HTML-encoded into the two literals; postbacks leave them as they
' are.
Namespace Manage.Users

    ''' <summary>~/admin/Users/sendmail.aspx?userId=N: sends the user a mail through the SMTP server of the site's mail settings.</summary>
    Public Class sendmail
        Inherits Base

        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents btnSend As Tordevik.Control.Button
        Protected WithEvents literalSendToEmail As Literal
        Protected WithEvents literalTitle As Literal
        Protected WithEvents txtContent As Tordevik.Control.TextBox
        Protected WithEvents txtSubject As Tordevik.Control.TextBox

        ''' <summary>
        ''' Set again by the load handler on every request, postbacks included, because ASP.NET runs
        ''' Load before a button's click event.
        ''' </summary>
        Private recipient As Tordevik.MembershipModule.Entity.UserInfo

        Private Sub sendmail_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            recipient = New Tordevik.MembershipModule.BLL.Users().GetUserInfo(GetInt("userId", 0))
            If recipient Is Nothing Then
                ShowMessage("用户不存在", "没有这个用户。", "list.aspx")
            ElseIf Not IsPostBack Then
                literalTitle.Text = HttpUtility.HtmlEncode(recipient.UserName)
                literalSendToEmail.Text = HttpUtility.HtmlEncode(recipient.Email)
            End If
        End Sub

        Protected Sub btnSend_Click(ByVal sender As Object, ByVal e As EventArgs)
            If recipient.Email = "" Then ShowMessage("无法发送", "该用户没有电子邮箱。", "list.aspx")
            ' The parameterless SmtpClient takes its host and credentials from the application's
            ' mail settings, and Using disposes both the message and the client even when Send
            ' throws.
            Using message As New Net.Mail.MailMessage() With {.Subject = txtSubject.Text, .Body = txtContent.Text}, client As New Net.Mail.SmtpClient()
                message.To.Add(recipient.Email)
                client.Send(message)
            End Using
            ShowMessage("发送成功", "邮件已发送至 " & recipient.Email & "。", "list.aspx")
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("list.aspx")
        End Sub

    End Class

End Namespace
