Namespace Manage.Dialog
    ''' <summary>
    ''' ~/admin/Dialog/message.aspx: shows the outcome that a page sends here with Base.ShowMessage
    ''' (query string title, message and url, the link back, which must be relative). Visitors who
    ''' have not signed in see it too: Base does not send them to sign in here.
    ''' </summary>
    Public Class message
        Inherits Tordevik.Web.Manage.Base

        Protected WithEvents icon As HtmlGenericControl
        Protected WithEvents LiteralTitle As Literal
        Protected WithEvents LiteralMessage As Literal
        Protected WithEvents HyperLinkBack As HyperLink

        Private Sub message_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
            LiteralTitle.Text = Server.HtmlEncode(Request.QueryString("title"))
            LiteralMessage.Text = Server.HtmlEncode(Request.QueryString("message"))
            Dim url As String = Request.QueryString("url")
            HyperLinkBack.Visible = url <> "" AndAlso Not url.Contains(":") AndAlso Not url.Replace("\", "/").StartsWith("//")
            HyperLinkBack.NavigateUrl = url
            HyperLinkBack.Text = "返回"
        End Sub
    End Class
End Namespace
