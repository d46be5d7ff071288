' Shows the HTML of one ad, built by AdsBll, for the copy box; Val turns a missing or non-numeric
' id into 0.
Namespace Manage.Dialog

    ''' <summary>~/admin/Dialog/viewadhtml.aspx?id=AdsId: the HTML of an ad, to copy.</summary>
    Public Class viewadhtml
        Inherits Base

        Protected WithEvents txtHtml As TextBox
        Protected WithEvents cancelButton As Tordevik.Control.Button

        Private Sub viewadhtml_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Dim ad As DataRow = New Tordevik.DAL.AdsBll().GetAd(CInt(Val(Request.QueryString("id"))))
            ' The click-count address is absolute: scheme, host and port from the request, then
            ' the app-rooted path.
            If ad IsNot Nothing Then txtHtml.Text = New Tordevik.DAL.AdsBll().GetAdHtml(ad, Request.Url.GetLeftPart(UriPartial.Authority) & ResolveUrl("~/ads/clickcount.aspx"))
        End Sub

    End Class

End Namespace
