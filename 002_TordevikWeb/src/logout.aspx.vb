Imports System.Data.OleDb
Imports Tordevik.Web.Manage.Model

''' <summary>~/logout.aspx: ends the member's sign-in and goes back to the sign-in page.</summary>
Partial Public Class logout
    Inherits System.Web.UI.Page

    Private Sub logout_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Session.Abandon()
        Response.Redirect("~/login.aspx")
    End Sub

End Class
