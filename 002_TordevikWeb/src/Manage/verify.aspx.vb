Namespace Manage

    ''' <summary>~/admin/verify.aspx: draws the sign-in code as antibot.ashx does.</summary>
    Public Class verify
        Inherits System.Web.UI.Page

        Protected WithEvents form1 As HtmlForm

        Private Sub verify_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Call New antibot().ProcessRequest(Context)
            Response.End()
        End Sub

    End Class

End Namespace
