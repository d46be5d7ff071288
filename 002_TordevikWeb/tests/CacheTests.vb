''' <summary>The cache page: emptying the application's cache.</summary>
<Collection("site")>
Public Class CacheTests

    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    <Fact>
    Public Sub CacheIsEmptied()
        Dim client = site.AdminClient()
        ' The page is fetched before posting back to it; a clean that works ends on the admin
        ' message dialog, and the assertion checks the text that dialog shows.
        client.Get("admin/CacheManage/cache.aspx")
        Dim message = client.PostBack("admin/CacheManage/cache.aspx", Nothing, "btnCleanAllCache")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Assert.Contains("缓存已更新", message)
    End Sub

End Class
