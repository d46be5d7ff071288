Namespace Manage.Dialog

    ''' <summary>~/admin/Dialog/viewadjs.aspx?id=PositionGuid: the script that shows the position's ads in a page, to copy.</summary>
    Public Class viewadjs
        Inherits Base

        Protected WithEvents txtIframe As TextBox

        Private Sub viewadjs_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            txtIframe.Text = "<script type=""text/javascript"" src=""" & Request.Url.GetLeftPart(UriPartial.Authority) & ResolveUrl("~/ads/show.aspx") & "?id=" & Server.UrlEncode(Request.QueryString("id")) & """></script>"
        End Sub

    End Class

End Namespace
