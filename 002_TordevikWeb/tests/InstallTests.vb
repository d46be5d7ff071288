''' <summary>The installer, /install/setup.aspx: see <see cref="InstalledSite"/> for the install itself.</summary>
<Collection("site")>
Public Class InstallTests

    ''' <summary>
    ''' The collection's shared site, installed once before these tests run.
    ''' </summary>
    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    <Fact>
    Public Sub InstallStoresSiteAdministratorAndConnectionString()
        ' InstalledPage is the page the setup showed on finishing, which names the administrator.
        Assert.Contains(site.AdminName, site.InstalledPage)
        Assert.Equal(1L, site.Scalar("SELECT COUNT(*) FROM tordevik_Sites WHERE SiteName = @p0", InstalledSite.SiteTitle))
        ' The administrator is in role 1 exactly once.
        Assert.Equal(1L, site.Scalar("SELECT COUNT(*) FROM tordevik_UsersInRoles r JOIN tordevik_Users u ON u.UserId = r.UserId WHERE u.UserName = @p0 AND r.RoleId = 1", site.AdminName))
        Dim config = site.WebConfig()
        ' Single requires exactly one connection string named "tordevik".
        Dim connection = config.Descendants("connectionStrings").Elements("add").Single(Function(a) CStr(a.Attribute("name")) = "tordevik").Attribute("connectionString").Value
        Assert.Contains("uid=" & InstalledSite.DbUser & ";", connection)
        Assert.Contains("database=" & InstalledSite.Catalog & ";", connection)
        ' A finished install leaves no "notInstall" key; the test below adds one to run setup
        ' again.
        Assert.DoesNotContain(config.Descendants("appSettings").Elements("add"), Function(a) CStr(a.Attribute("key")) = "notInstall")
    End Sub

    <Fact>
    Public Sub WrongSaPasswordStopsAtTheDatabaseStep()
        Assert.Equal(2, InstalledSite.StepOf(site.WrongPasswordPage))
        Assert.Contains("使用帐号sa连接数据库失败。", site.WrongPasswordPage)
    End Sub

    <Fact>
    Public Sub InstallsIntoAnExistingDatabaseWhenToldNotToCreateIt()
        Dim configPath = IO.Path.Combine(site.SiteDir, "web.config")
        ' The file's bytes are kept so that Finally can put back the exact config.
        Dim config = IO.File.ReadAllBytes(configPath)
        Const Existing = "tordevik_existing"
        Try
            ' The database stands empty before the install, as made by the server's administrator.
            IO.File.WriteAllBytes(site.DatabaseFile(Existing), {})
            Dim open = site.WebConfig()
            ' The "notInstall" key set to "true" lets setup run on the installed site; Single
            ' requires one appSettings element.
            open.Descendants("appSettings").Single().Add(New Xml.Linq.XElement("add", New Xml.Linq.XAttribute("key", "notInstall"), New Xml.Linq.XAttribute("value", "true")))
            open.Save(configPath)
            ' Saving web.config restarts the ASP.NET application, so the test waits before asking
            ' for setup.
            InstalledSite.WaitForRestart(False)
            Dim client As New SiteClient()
            client.Get(InstalledSite.SetupPath)
            ' The first two steps move on with their buttons and no fields.
            client.PostBack(InstalledSite.SetupPath, Nothing, "btnNext0")
            client.PostBack(InstalledSite.SetupPath, Nothing, "Button1")
            ' The third argument False asks setup to use the existing database rather than create
            ' one; step 3 means the database step was passed.
            Assert.Equal(3, InstalledSite.StepOf(client.PostBack(InstalledSite.SetupPath, InstalledSite.DatabaseFields(site.SaPassword, Existing, False), "Button2")))
            InstalledSite.WaitForRestart(True)
            Dim html = client.PostBack(InstalledSite.SetupPath, New Dictionary(Of String, String) From {
                {"admin_username", "existing_admin"}, {"admin_password", site.AdminPassword}, {"site_title", "Existing"}, {"site_domain", "/"}}, "Button3")
            Assert.Equal(4, InstalledSite.StepOf(html))
            ' The new administrator is found in the existing database, not in the site's own.
            Assert.Equal(1L, site.ScalarIn(Existing, "SELECT COUNT(*) FROM tordevik_Users WHERE UserName = @p0", "existing_admin"))
        Finally
            ' Restoring the config restarts the site again, on its own database.
            IO.File.WriteAllBytes(configPath, config)
            ' The site is back on its own database once its administrator signs in again.
            Dim admin As New SiteClient()
            ' Up to 60 tries 500 ms apart, about 30 seconds: sign-in throws while the site
            ' restarts, and the loop ends once it lands on the admin home page.
            For attempt = 1 To 60
                Threading.Thread.Sleep(500)
                Try
                    ShellTests.SignIn(admin, site.AdminName, site.AdminPassword, Function(code) code)
                Catch ex As Exception ' while it restarts
                End Try
                If If(admin.LastUrl, "").EndsWith("/admin/default.aspx") Then Exit For
            Next
        End Try
    End Sub

    <Fact>
    Public Sub SetupRefusesOnceInstalled()
        Dim html = New SiteClient().Get(InstalledSite.SetupPath)
        Assert.Contains(InstalledSite.Refusal, html)
        ' StepOf gives -1 for a page that is not a setup step, as on this refusal.
        Assert.Equal(-1, InstalledSite.StepOf(html))
    End Sub

End Class
