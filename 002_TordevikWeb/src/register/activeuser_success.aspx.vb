Namespace register

    ''' <summary>~/register/activeuser_success.aspx: tells the member that the account is active.</summary>
    Partial Public Class activeuser_success
        Inherits System.Web.UI.Page

        Private Sub activeuser_success_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Response.Write("您的帐号已激活，现在可以登录了。")
        End Sub

    End Class

End Namespace
