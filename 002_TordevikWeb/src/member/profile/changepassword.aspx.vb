Namespace member.profile

    ''' <summary>
    ''' ~/member/profile/changepassword.aspx: the page's template (member/profile/changepassword.tordevik), whose form posts oldpassword,
    ''' password and repassword: the signed-in member changes the password, the new one at least the registration settings' length; its
    ''' field Message says how the post went.
    ''' </summary>
    Public Class changepassword
        Inherits Base

        Protected WithEvents form1 As HtmlForm

        Private message As String = ""

        Private Sub changepassword_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Request.HttpMethod <> "POST" Then Return
            Dim users As New Tordevik.MembershipModule.BLL.Users()
            Dim mistake As String = register.PasswordMistake(Request.Form)
            If Not users.ValidateUser(CurrentUser.UserName, Request.Form("oldpassword")) Then
                message = "旧密码不正确"
            ElseIf mistake IsNot Nothing Then
                message = mistake
            Else
                users.SetPassword(CurrentUser.UserId, Request.Form("password"))
                message = "密码已修改。"
            End If
        End Sub

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            writer.Write(FrontTemplate.Text(Me, TemplateFile, Function(name) If(name = "Message", message, Nothing)))
        End Sub

    End Class

End Namespace
