''' <summary>The friend links: their classes (list, search, add, edit, delete) and the links of a class (list, add, edit, delete).</summary>
<Collection("site")>
Public Class LinkTests

    ''' <summary>
    ''' Every page path in these tests is built from this prefix.
    ''' </summary>
    Private Const Folder = "admin/Link/"
    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    ''' <summary>
    ''' Adds a class through classadd.aspx and returns its ClassId as the database gives it. The
    ''' class is found by name and creator, so only the admin's row with this unique name matches.
    ''' The form is fetched before the post-back.
    ''' </summary>
    Private Function AddClass(client As SiteClient, name As String) As Object
        client.Get(Folder & "classadd.aspx")
        client.PostBack(Folder & "classadd.aspx", New Dictionary(Of String, String) From {{"labName", name}, {"labComment", "Partners"}}, "btnSave")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Return site.Scalar("SELECT ClassId FROM tordevik_FriendLinkClasses WHERE ClassName = @p0 AND Creator = @p1", name, site.AdminName)
    End Function

    <Fact>
    Public Sub ClassIsAddedFoundEditedAndDeleted()
        Dim client = site.AdminClient()
        ' The GUID in "N" form (32 hex digits, no hyphens) keeps names unique among tests sharing
        ' the database.
        Dim name = "Class " & Guid.NewGuid().ToString("N")
        Dim id = AddClass(client, name)
        client.Get(Folder & "classlist.aspx")
        Dim found = client.PostBack(Folder & "classlist.aspx", New Dictionary(Of String, String) From {{"txtSearch", name}}, "btnSearch")
        Assert.Contains(">" & name & "</span>", found)
        ' The search result links to the edit page by the id read from the database, which ties
        ' the listed row to the stored class.
        Assert.Contains("href=""classedit.aspx?classid=" & id & """", found)

        ' The comment may follow leading white space inside the textarea, hence the regex.
        Assert.Matches(">\s*Partners</textarea>", client.Get(Folder & "classedit.aspx?classid=" & id))
        client.PostBack(Folder & "classedit.aspx?classid=" & id, New Dictionary(Of String, String) From {{"labName", name & "-2"}, {"labComment", "Partners"}}, "btnSave")
        Assert.Equal(name & "-2", site.Scalar("SELECT ClassName FROM tordevik_FriendLinkClasses WHERE ClassId = @p0", id))

        Dim list = client.Get(Folder & "classlist.aspx")
        ' The delete is a post-back whose event target is the LinkButtonDelete in the renamed
        ' class's row.
        client.PostBack(Folder & "classlist.aspx", Nothing, eventTarget:=Target(list, "LinkButtonDelete", name & "-2"))
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_FriendLinkClasses WHERE ClassId = @p0", id))
        ' The old name is a prefix of the renamed one, so this check also covers the renamed
        ' class.
        Assert.DoesNotContain(name, client.Get(Folder & "classlist.aspx"))
    End Sub

    <Fact>
    Public Sub LinkIsAddedToItsClassAndEditedButNotWithAWrongOrder()
        Dim client = site.AdminClient()
        Dim name = "Links " & Guid.NewGuid().ToString("N")
        Dim classId = AddClass(client, name)
        Dim page = Folder & "linkadd.aspx?classid=" & classId
        Assert.Contains(">" & name & "</span>", client.Get(page))
        ' The link type 1 and order 5 posted here are the values the next query filters on, so a
        ' wrong save finds no LinkId.
        client.PostBack(page, New Dictionary(Of String, String) From {
            {"txtSiteName", name}, {"txtSiteUrl", "http://example.com/"}, {"linkType", "1"}, {"txtLogoUrl", "/logo.png"}, {"txtShowOrder", "5"}}, "btnSave")
        Dim linkId = site.Scalar("SELECT LinkId FROM tordevik_FriendLinks WHERE ClassId = @p0 AND SiteName = @p1 AND LinkType = 1 AND ShowOrder = 5", classId, name)

        page = Folder & "linkedit.aspx?linkid=" & linkId
        Assert.Contains("value=""/logo.png""", client.Get(page))
        Dim fields = New Dictionary(Of String, String) From {
            {"txtSiteName", name}, {"txtSiteUrl", "http://example.org/"}, {"linkType", "1"}, {"txtLogoUrl", "/logo.png"}, {"txtShowOrder", "first"}}
        ' A non-numeric order ("first") is refused with the validation message. The same fields
        ' with "5" then save.
        Assert.Contains("<li>显示顺序应为数字。</li>", client.PostBack(page, fields, "btnSave"))
        fields("txtShowOrder") = "5"
        client.PostBack(page, fields, "btnSave")
        Assert.Equal("http://example.org/|5", site.Scalar("SELECT SiteUrl || '|' || ShowOrder FROM tordevik_FriendLinks WHERE LinkId = @p0", linkId))
    End Sub

    <Fact>
    Public Sub ClassListOpensTheClassLinksAPageAtATimeEachEditedOrDeleted()
        Dim client = site.AdminClient()
        Dim name = "Listed " & Guid.NewGuid().ToString("N")
        Dim classId = AddClass(client, name)
        ' Eleven links are inserted directly with ShowOrder 1 to 11.
        For i = 1 To 11
            site.Execute("INSERT INTO tordevik_FriendLinks (ClassId, SiteName, SiteUrl, LogoUrl, LinkType, ShowOrder) VALUES (@p0, @p1, 'http://example.com/', '', 0, @p2)", classId, "Site " & i & " of " & name, i)
        Next
        client.Get(Folder & "classlist.aspx")
        Dim found = client.PostBack(Folder & "classlist.aspx", New Dictionary(Of String, String) From {{"txtSearch", name}}, "btnSearch")
        ' The class row's link-list href is HTML-decoded (its & arrives as &amp;). "&page=2" is
        ' then appended to that query string.
        Dim list = Folder & WebUtility.HtmlDecode(Regex.Match(found, "href=""([^""]+)""[^>]*>链接列表<").Groups(1).Value)
        ' Ten rows fill a page, so Site 11, the last by order, is on page 2 and Site 10 on page 1.
        Assert.Contains(">Site 11 of " & name & "<", client.Get(list & "&page=2"))
        Dim html = client.Get(list)
        Assert.Contains(">Site 10 of " & name & "<", html)
        Assert.DoesNotContain(">Site 11 of " & name & "<", html)

        ' The tempered pattern keeps the match within one <tr>; Singleline lets it cross line
        ' breaks.
        Dim row = Regex.Match(html, "<tr[^>]*>(?:(?!</tr>).)*>Site 3 of " & name & "<(?:(?!</tr>).)*</tr>", RegexOptions.Singleline).Value
        ' The first href without "#" in the row is the edit link.
        Dim edit = Folder & WebUtility.HtmlDecode(Regex.Match(row, "href=""([^""#]+)""").Groups(1).Value)
        Assert.Contains("value=""Site 3 of " & name & """", client.Get(edit))
        ' The row's delete link calls __doPostBack with HTML-encoded quotes (&#39;); group 1 is
        ' the event target, group 2 the argument.
        Dim delete = Regex.Match(row, "__doPostBack\(&#39;([^&]+)&#39;,&#39;([^&]*)&#39;\)")
        client.PostBack(list, New Dictionary(Of String, String) From {{"__EVENTARGUMENT", delete.Groups(2).Value}}, eventTarget:=delete.Groups(1).Value)
        Assert.DoesNotContain(">Site 3 of " & name & "<", client.Get(list))
        ' Only the deleted link is gone: 10 of the 11 remain.
        Assert.Equal(10L, site.Scalar("SELECT COUNT(*) FROM tordevik_FriendLinks WHERE ClassId = @p0", classId))
    End Sub

End Class
