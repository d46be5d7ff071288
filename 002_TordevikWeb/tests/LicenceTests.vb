''' <summary>The Licence pages: the licence shown, a licence asked for (its request code), and a licence file refused by the licence server.</summary>
<Collection("site")>
Public Class LicenceTests

    ''' <summary>
    ''' The one installed site that the "site" collection shares, so every test here runs against
    ''' the same database and web.config.
    ''' </summary>
    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    <Fact>
    Public Sub LicenceIsAskedForAndTheLicenceServerRefusesTheFile()
        ' Before any licence is asked for, the info page shows the unlicensed state.
        Dim client = site.AdminClient()
        Assert.Contains(">非授权用户</span>", client.Get("admin/Licence/licenceinfo.aspx"))
        ' The info page's button leads to the request form, so the landing URL is checked rather
        ' than page text.
        client.PostBack("admin/Licence/licenceinfo.aspx", Nothing, "btnOk")
        Assert.EndsWith("/admin/Licence/requisitionlicence.aspx", client.LastUrl)

        Const Path = "admin/Licence/requisitionlicence.aspx"
        Dim form = client.Get(Path)
        ' An empty domain is refused: the post stays on the request form. The same fetched form is
        ' reused for the second, valid post.
        client.PostBack(Path, Fields(form, New Dictionary(Of String, String) From {{"TextBoxOrganization", "Example Ltd"}, {"txtDomain", ""}}), "btnOk")
        Assert.EndsWith("/" & Path, client.LastUrl)
        Dim html = client.PostBack(Path, Fields(form, New Dictionary(Of String, String) From {{"TextBoxOrganization", "Example Ltd"}, {"txtDomain", "www.example.com"}}), "btnOk")
        Assert.Contains("/admin/Licence/requisitionnumber.aspx?organization=Example+Ltd&type=0&domain=www.example.com", client.LastUrl)
        ' The request code is five groups of eight upper-case hex digits joined by hyphens; group
        ' 1 captures the whole code from the labNumber span.
        Dim code = Regex.Match(html, "labNumber"">([0-9A-F]{8}(-[0-9A-F]{8}){4})</span>").Groups(1).Value
        Assert.NotEmpty(code)
        Assert.Contains(">www.example.com</span>", html)

        ' Licence-server POSTs in the nginx log beside the site folder are counted before the
        ' upload, so the upload is shown to make exactly one call.
        Dim log = IO.Path.Combine(site.SiteDir, "..", "nginx", "access.log")
        Dim asked = IO.File.ReadAllLines(log).Count(Function(line) line.Contains("POST /licence-server.axd"))
        ' The uploaded file's content is "LICENCE " followed by the request code.
        client.PostBack(client.LastUrl, Nothing, "btnUpload", file:=Tuple.Create("fileLicence", "file.bin", "LICENCE " & code))
        Dim ended = client.LastUrl
        Assert.Contains("/admin/Dialog/message.aspx", ended)
        Assert.Contains("许可证无效", client.Get(ended))
        Assert.Equal(asked + 1, IO.File.ReadAllLines(log).Count(Function(line) line.Contains("POST /licence-server.axd")))
        Assert.Contains(">非授权用户</span>", client.Get("admin/Licence/licenceinfo.aspx"))
        ' A refused file leaves no licence.* settings; SQLite returns COUNT(*) as a Long, hence
        ' 0L.
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_Settings WHERE SettingKey LIKE 'licence.%'"))
    End Sub

End Class
