Namespace register

    ''' <summary>~/register/register_success.aspx: tells the new member that the account is made (and to open the activation mail's link where the site asks for one).</summary>
    Partial Public Class register_success
        Inherits System.Web.UI.Page

        Private Sub register_success_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Response.Write("注册成功。网站要求邮件激活时，请打开激活邮件中的链接激活您的帐号。")
        End Sub

    End Class

End Namespace
