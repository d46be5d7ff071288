''' <summary>The message page that pages send their outcome to, served through blank.Master.</summary>
<Collection("site")>
Public Class MessagePageTests

    <Fact>
    Public Sub ShowsTitleMessageAndBackLinkInTheMasterPage()
        Dim html = New SiteClient().Get("admin/Dialog/message.aspx?title=" & Uri.EscapeDataString("Saved <b>") &
            "&message=" & Uri.EscapeDataString("Users & roles") & "&url=" & Uri.EscapeDataString("../Users/list.aspx"))
        Assert.Contains("<form method=""post""", html)
        Assert.Contains("ctl00$ScriptManager1", html)
        Assert.Contains("<h1>Saved &lt;b&gt;</h1>", html)
        Assert.Contains("Users &amp; roles", html)
        Assert.Matches("<a [^>]*class=""alertBackBtn"" href=""\.\./Users/list\.aspx""", html)
    End Sub

End Class
