Namespace member.profile

    ''' <summary>~/member/profile/changepassword.aspx: the signed-in member changes the password (oldpassword, password, repassword), the new one at least the registration settings' length.</summary>
    Public Class changepassword
        Inherits Base

        Protected WithEvents form1 As HtmlForm

        Private Sub changepassword_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Dim users As New Tordevik.MembershipModule.BLL.Users()
            Dim user As Tordevik.MembershipModule.Entity.UserInfo = users.GetCurrentUser()
            If Not IsPostBack Then
                form1.Controls.Add(New LiteralControl("旧密码：<input type=""password"" name=""oldpassword"" /> 新密码：<input type=""password"" name=""password"" /> 确认新密码：<input type=""password"" name=""repassword"" /> <input type=""submit"" value=""修改密码"" />"))
            ElseIf Not users.ValidateUser(user.UserName, Request.Form("oldpassword")) Then
                form1.Controls.Add(New LiteralControl("旧密码不正确"))
            ElseIf Request.Form("password") <> Request.Form("repassword") Then
                form1.Controls.Add(New LiteralControl("两次输入的密码不一致"))
            ElseIf Len(Request.Form("password")) < register.MinPasswordLength() Then
                form1.Controls.Add(New LiteralControl("密码至少要" & register.MinPasswordLength() & "位"))
            Else
                users.SetPassword(user.UserId, Request.Form("password"))
                form1.Controls.Add(New LiteralControl("密码已修改。"))
            End If
        End Sub

    End Class

End Namespace
