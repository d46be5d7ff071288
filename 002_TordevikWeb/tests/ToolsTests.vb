''' <summary>The Tools pages: the server's parameters, and restarting the application.</summary>
<Collection("site")>
Public Class ToolsTests

    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    <Fact>
    Public Sub ServerParametersAreShown()
        Dim html = site.AdminClient().Get("admin/Tools/serverparameter.aspx")
        Assert.Contains(">127.0.0.1</span>", html)
        Assert.Contains(">Tordevik CMS 1.0.0.0</span>", html)
        Assert.Contains(">" & site.SiteDir.TrimEnd("/"c) & "/</span>", html)
    End Sub

    <Fact>
    Public Sub ApplicationIsRestarted()
        Dim client = site.AdminClient()
        client.Get("admin/Tools/resetAppPool.aspx")
        client.PostBack("admin/Tools/resetAppPool.aspx", Nothing, "btnReset")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        ' The restart loses the sessions: the site answers again, asking to sign in anew.
        For attempt = 1 To 60
            Threading.Thread.Sleep(500)
            Try
                client.Get("admin/desktop.aspx")
            Catch ex As WebException ' no answer while it restarts
            End Try
            If client.LastUrl.EndsWith("/admin/login.aspx") Then Exit For
        Next
        Assert.EndsWith("/admin/login.aspx", client.LastUrl)
        Dim again = site.AdminClient()
        again.Get("admin/desktop.aspx")
        Assert.EndsWith("/admin/desktop.aspx", again.LastUrl)
    End Sub

End Class
