Namespace ads

    ''' <summary>~/ads/clickcount.aspx?id=AdsId: counts a click on the ad and goes on to its link.</summary>
    Public Class clickcount
        Inherits System.Web.UI.Page

        Protected WithEvents form1 As HtmlForm

        Private Sub clickcount_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Dim bll As New Tordevik.DAL.AdsBll()
            Dim ad As DataRow = bll.GetAd(CInt(Val(Request.QueryString("id"))))
            If ad Is Nothing Then Return
            bll.Count(CInt(ad("AdsId")), "ClickCount")
            Response.Redirect(Convert.ToString(ad("LinkUrl")))
        End Sub

    End Class

End Namespace
