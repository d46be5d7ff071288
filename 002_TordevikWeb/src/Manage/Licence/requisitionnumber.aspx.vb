' Shows the request code made from the query string's organization, type and domain. When an
' uploaded file passes verification against that code, it installs those same values. Every value
' is re-read from the query string on each request, so the code shown and the values installed
' come from one source.
Namespace Manage.Licence

    ''' <summary>~/admin/Licence/requisitionnumber.aspx?organization=O&amp;type=T[&amp;domain=D]: the request's code, and the licence file got for it,
    ''' installed when the licence server accepts it.</summary>
    Public Class requisitionnumber
        Inherits Base

        Protected WithEvents LabelLiceneType As Label
        Protected WithEvents LabelOrganization As Label
        Protected WithEvents btnReturn As Tordevik.Control.Button
        Protected WithEvents btnUpload As Tordevik.Control.Button
        Protected WithEvents fileLicence As FileUpload
        Protected WithEvents labDomain As Label
        Protected WithEvents labNumber As Label
        Protected WithEvents labType As Label
        Protected WithEvents sumMenu As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents trdomain As HtmlTableRow

        Private ReadOnly Property Organization As String
            Get
                Return Request.QueryString("organization")
            End Get
        End Property

        Private ReadOnly Property LicenceType As Integer
            Get
                ' Any type but "1", a missing one included, is treated as a domain licence (0).
                Return If(Request.QueryString("type") = "1", 1, 0)
            End Get
        End Property

        Private ReadOnly Property Domain As String
            Get
                ' A server licence (1) carries no domain, whatever the query string holds.
                Return If(LicenceType = 0, Request.QueryString("domain"), "")
            End Get
        End Property

        Private Sub requisitionnumber_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            LabelOrganization.Text = Server.HtmlEncode(Organization)
            ' labType shows this assembly's version.
            labType.Text = GetType(requisitionnumber).Assembly.GetName().Version.ToString()
            LabelLiceneType.Text = If(LicenceType = 0, "按域名授权", "按服务器授权")
            trdomain.Visible = LicenceType = 0
            labDomain.Text = Server.HtmlEncode(Domain)
            ' The code is recomputed on postbacks as well, so btnUpload_Click verifies against the
            ' code for the current query string.
            labNumber.Text = Tordevik.Config.Licence.RequestCode(Organization, LicenceType, Domain)
        End Sub

        Protected Sub btnUpload_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' A missing file or a failed verification returns to this same address with a message.
            If Not fileLicence.HasFile OrElse Not Tordevik.Config.Licence.Verify(labNumber.Text, fileLicence.FileBytes) Then
                ShowMessage("许可证", "许可证无效，未能通过许可证服务器的验证。", Request.RawUrl)
                Return
            End If
            ' What is installed is the query string's values; the file only has to verify.
            Tordevik.Config.Licence.Install(Organization, LicenceType, Domain)
            ShowMessage("许可证", "许可证已更换。", "licenceinfo.aspx")
        End Sub

        Protected Sub btnReturn_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("requisitionlicence.aspx")
        End Sub

    End Class

End Namespace
