' Shows the installed licence's kind, organization and state beside this assembly's version, and
' its button leads to requesting another licence.
Namespace Manage.Licence

    ''' <summary>~/admin/Licence/licenceinfo.aspx: the installed licence (none: the page's own defaults, an unlicensed user), and the way to another.</summary>
    Public Class licenceinfo
        Inherits Base

        Protected WithEvents LabelOrganization As Label
        Protected WithEvents btnOk As WebControls.Button
        Protected WithEvents labOpt As Label
        Protected WithEvents labState As Label
        Protected WithEvents labVersion As Label

        Private Sub licenceinfo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Dim licence As Dictionary(Of String, String) = Tordevik.Config.Licence.GetLicence()
            ' With no licence, the labels keep the values the page already had.
            If licence.Count = 0 Then Return
            ' The number shown is this assembly's version, not anything read from the licence.
            labVersion.Text = GetType(licenceinfo).Assembly.GetName().Version.ToString()
            ' Type "0" is a domain licence and shows its domain; any other type reads as a server
            ' licence.
            labOpt.Text = If(licence("licence.Type") = "0", "按域名授权：" & Server.HtmlEncode(licence("licence.Domain")), "按服务器授权")
            LabelOrganization.Text = Server.HtmlEncode(licence("licence.Organization"))
            labState.Text = "授权用户"
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("requisitionlicence.aspx")
        End Sub

    End Class

End Namespace
