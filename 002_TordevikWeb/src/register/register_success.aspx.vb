Namespace register

    ''' <summary>~/register/register_success.aspx: tells the new member to open the activation mail's link.</summary>
    Partial Public Class register_success
        Inherits System.Web.UI.Page

        Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Response.Write("注册成功，请打开激活邮件中的链接激活您的帐号。")
        End Sub

    End Class

End Namespace
