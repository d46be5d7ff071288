' Takes the username and code from the query string through RegisterMail.LinkedUserId, which gives
' 0 for an unknown user or a code that no longer matches the stored password hash and salt.
Namespace register

    ''' <summary>~/register/activeuser.aspx: approves the member whose activation link (username and code) was opened.</summary>
    Partial Public Class activeuser
        Inherits System.Web.UI.Page

        Private Sub activeuser_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Dim userId As Integer = RegisterMail.LinkedUserId(Request)
            If userId = 0 Then
                Response.Write("激活链接无效")
                Return
            End If
            Call New MembershipModule.BLL.Users().UpdateUser(userId, New Dictionary(Of String, Object) From {{"IsApproved", True}})
            ' Redirect ends the response here, so nothing after it runs.
            Response.Redirect("activeuser_success.aspx")
        End Sub

    End Class

End Namespace
