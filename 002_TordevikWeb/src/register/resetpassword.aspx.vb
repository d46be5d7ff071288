' Checks the mailed link through RegisterMail.LinkedUserId on every request, before anything else,
' so both the form and the save need a link that still matches. A first GET shows two password
' inputs inside form1. The postback posts them back, and PasswordMistake checks the pair before
' SetPassword stores it.
Namespace register

    ''' <summary>~/register/resetpassword.aspx: through the link of the reset mail (username and code), asks for and saves a new password (password, repassword).</summary>
    Partial Public Class resetpassword
        Inherits System.Web.UI.Page

        Protected WithEvents form1 As HtmlForm

        Private Sub resetpassword_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Dim userId As Integer = RegisterMail.LinkedUserId(Request)
            ' Computed even on the first GET, where the form is empty; the result is only read on
            ' a postback.
            Dim mistake As String = PasswordMistake(Request.Form)
            If userId = 0 Then
                form1.Controls.Add(New LiteralControl("重设密码的链接无效"))
            ElseIf Not IsPostBack Then
                form1.Controls.Add(New LiteralControl("新密码：<input type=""password"" name=""password"" /> 确认新密码：<input type=""password"" name=""repassword"" /> <input type=""submit"" value=""重设密码"" />"))
            ElseIf mistake IsNot Nothing Then
                form1.Controls.Add(New LiteralControl(mistake))
            Else
                ' The password is passed as posted, untrimmed, which is the same value whose
                ' length PasswordMistake checked.
                Call New MembershipModule.BLL.Users().SetPassword(userId, Request.Form("password"))
                form1.Controls.Add(New LiteralControl("密码已重设，现在可以用新密码登录了。"))
            End If
        End Sub

    End Class

End Namespace
