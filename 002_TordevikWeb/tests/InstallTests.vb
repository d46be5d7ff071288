''' <summary>The installer, /install/setup.aspx: see <see cref="InstalledSite"/> for the install itself.</summary>
<Collection("site")>
Public Class InstallTests

    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    <Fact>
    Public Sub InstallStoresSiteAdministratorAndConnectionString()
        Assert.Contains(site.AdminName, site.InstalledPage)
        Assert.Equal(1L, site.Scalar("SELECT COUNT(*) FROM tordevik_Sites WHERE SiteName = @p0", InstalledSite.SiteTitle))
        Assert.Equal(1L, site.Scalar("SELECT COUNT(*) FROM tordevik_UsersInRoles r JOIN tordevik_Users u ON u.UserId = r.UserId WHERE u.UserName = @p0 AND r.RoleId = 1", site.AdminName))
        Dim config = site.WebConfig()
        Dim connection = config.Descendants("connectionStrings").Elements("add").Single(Function(a) CStr(a.Attribute("name")) = "tordevik").Attribute("connectionString").Value
        Assert.Contains("uid=" & InstalledSite.DbUser & ";", connection)
        Assert.Contains("database=" & InstalledSite.Catalog & ";", connection)
        Assert.DoesNotContain(config.Descendants("appSettings").Elements("add"), Function(a) CStr(a.Attribute("key")) = "notInstall")
    End Sub

    <Fact>
    Public Sub WrongSaPasswordStopsAtTheDatabaseStep()
        Assert.Equal(2, InstalledSite.StepOf(site.WrongPasswordPage))
        Assert.Contains("使用帐号sa连接数据库失败。", site.WrongPasswordPage)
    End Sub

    <Fact>
    Public Sub SetupRefusesOnceInstalled()
        Dim html = New SiteClient().Get(InstalledSite.SetupPath)
        Assert.Contains(InstalledSite.Refusal, html)
        Assert.Equal(-1, InstalledSite.StepOf(html))
    End Sub

End Class
