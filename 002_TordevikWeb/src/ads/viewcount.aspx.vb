Namespace ads

    ''' <summary>~/ads/viewcount.aspx?id=AdsId: counts a showing of the ad (an empty script).</summary>
    Public Class viewcount
        Inherits System.Web.UI.Page

        Private Sub viewcount_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Response.ContentType = "application/x-javascript"
            Call New Tordevik.DAL.AdsBll().Count(CInt(Val(Request.QueryString("id"))), "ViewCount")
        End Sub

    End Class

End Namespace
