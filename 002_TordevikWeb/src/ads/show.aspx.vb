Namespace ads

    ''' <summary>
    ''' ~/ads/show.aspx?id=PositionGuid: a script that writes one of the position's ads into the page that calls it,
    ''' and, when the ad counts its showings, calls ~/ads/viewcount.aspx for it.
    ''' </summary>
    Public Class show
        Inherits System.Web.UI.Page

        Private Sub show_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Response.ContentType = "application/x-javascript"
            Dim bll As New Tordevik.DAL.AdsBll()
            Dim ad As DataRow = bll.ChooseAd(Request.QueryString("id"))
            If ad Is Nothing Then Return
            Dim root As String = Request.Url.GetLeftPart(UriPartial.Authority) & ResolveUrl("~/ads/")
            Dim html As String = bll.GetAdHtml(ad, root & "clickcount.aspx")
            If CBool(ad("StatViewCount")) Then html &= "<script type=""text/javascript"" src=""" & root & "viewcount.aspx?id=" & ad("AdsId").ToString() & """></script>"
            Response.Write("document.write(" & New Script.Serialization.JavaScriptSerializer().Serialize(html) & ");")
        End Sub

    End Class

End Namespace
