Namespace register

    ''' <summary>~/register/forgetpassword_mailsended.aspx: tells the member that the reset link was mailed.</summary>
    Partial Public Class forgetpassword_mailsended
        Inherits System.Web.UI.Page

        Protected WithEvents form1 As HtmlForm

        Private Sub forgetpassword_mailsended_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            form1.Controls.Add(New LiteralControl("重设密码的链接已发到您的电子邮箱。"))
        End Sub

    End Class

End Namespace
