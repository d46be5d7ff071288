Namespace Manage

    ''' <summary>~/admin/logout.aspx: ends the sign-in and goes back to the sign-in page.</summary>
    Public Class logout
        Inherits Base

        Protected WithEvents form1 As HtmlForm

        Private Sub logout_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Session.Abandon()
            Response.Redirect("login.aspx")
        End Sub

    End Class

End Namespace
