' Renders one ad into the form using the HTML from AdsBll, with click counting pointed at the
' site's clickcount page.
Namespace Manage.Advertisement

    ''' <summary>~/admin/Advertisement/preview.aspx?id=AdsId: shows the ad as the front shows it.</summary>
    Public Class preview
        Inherits Base

        Protected WithEvents form1 As HtmlForm

        Private Sub preview_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Dim ad As DataRow = New Tordevik.DAL.AdsBll().GetAd(CInt(Val(Request.QueryString("id"))))
            ' A missing or unknown id leaves the form empty, because Val turns it into 0 before
            ' the lookup.
            If ad IsNot Nothing Then form1.Controls.Add(New LiteralControl(New Tordevik.DAL.AdsBll().GetAdHtml(ad, ResolveUrl("~/ads/clickcount.aspx"))))
        End Sub

    End Class

End Namespace
