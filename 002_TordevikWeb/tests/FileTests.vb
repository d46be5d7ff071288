''' <summary>The template and site files (admin/TempletFile, admin/SiteFile) with the dialogs that add to them.</summary>
<Collection("site")>
Public Class FileTests

    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    <Fact>
    Public Sub TemplateIsAddedListedEditedAndDeleted()
        ' Each call makes a fresh admin client, so this test's session is its own.
        Dim client = site.AdminClient()
        ' The name is "t" plus the first six hex digits of a new GUID, so each run adds a template
        ' that no earlier run left behind.
        Dim name = "t" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim list = client.Get("admin/TempletFile/filelist.aspx")
        Assert.Contains(">default.tordevik</a>", list)
        ' The add dialog's address is read from the list rather than built, since the list writes
        ' the folder into its path query; HtmlDecode turns "&amp;" back into "&", and
        ' "../Dialog/..." (relative to admin/TempletFile/) becomes "admin/Dialog/..." from the
        ' site root.
        Dim add = WebUtility.HtmlDecode(Regex.Match(list, "href=""(\.\./Dialog/addtemplefile\.aspx\?path=[^""]+)""").Groups(1).Value).Replace("../", "admin/")
        ' Only the name box changes; the dialog's other fields go back as the page gave them, and
        ' a successful add lands on the message dialog.
        client.PostBack(add, Fields(client.Get(add), New Dictionary(Of String, String) From {{"txtNewsName", name}}), "btnAdd")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)

        ' The upload link on the same list carries the same folder, which the check below shows is
        ' template/default.
        Dim upload = WebUtility.HtmlDecode(Regex.Match(list, "href=""(\.\./Dialog/uploadtemplefile\.aspx\?path=[^""]+)""").Groups(1).Value).Replace("../", "admin/")
        client.Get(upload)
        client.PostBack(upload, New Dictionary(Of String, String), "okButton", file:=Tuple.Create("FileUpload2", name & ".css", "p { color: red }"))
        Assert.Contains("color: red", client.Get("template/default/" & name & ".css"))
        ' A path outside the template folder (here the site's root) is refused.
        client.Get("admin/Dialog/uploadtemplefile.aspx?path=~/")
        ' The upload posts no fields but the file, and the add dialog below is posted with the
        ' same root path and name.
        client.PostBack("admin/Dialog/uploadtemplefile.aspx?path=~/", New Dictionary(Of String, String), "okButton", file:=Tuple.Create("FileUpload2", name & ".aspx", "<%= 1 %>"))
        client.PostBack("admin/Dialog/addtemplefile.aspx?path=~/", Fields(client.Get("admin/Dialog/addtemplefile.aspx?path=~/"), New Dictionary(Of String, String) From {{"txtNewsName", name}}), "btnAdd")
        ' Neither the uploaded .aspx nor an added name.tordevik may appear in the site's root
        ' folder.
        Assert.False(IO.File.Exists(IO.Path.Combine(site.SiteDir, name & ".aspx")) OrElse IO.File.Exists(IO.Path.Combine(site.SiteDir, name & ".tordevik")))

        ' The list is read again so that it shows the template added above, under the ".tordevik"
        ' extension the add dialog gives it.
        list = client.Get("admin/TempletFile/filelist.aspx")
        Assert.Contains(">" & name & ".tordevik</a>", list)
        ' The edit page takes the file's name relative to the template folder, and what it saves
        ' is served at template/default/.
        Dim edit = "admin/TempletFile/edit.aspx?path=" & name & ".tordevik"
        client.PostBack(edit, Fields(client.Get(edit), New Dictionary(Of String, String) From {{"TextBoxContent", "<p>edited</p>"}}), "btnOk")
        Assert.Contains("<p>edited</p>", client.Get("template/default/" & name & ".tordevik"))

        ' The row is found by the input whose value is the file's name; its Index marks where the
        ' search for that row's delete link starts.
        Dim row = Regex.Matches(list, "value=""([^""]*)""").Cast(Of Match)().First(Function(m) m.Groups(1).Value = name & ".tordevik")
        ' The first delete link after that input is the one in the same row; the post-back target
        ' is read from the HTML-encoded __doPostBack call, where "&#39;" is the quote.
        Dim target = Regex.Matches(list.Substring(row.Index), "__doPostBack\(&#39;([^&]*\$delLink)&#39;")(0).Groups(1).Value
        client.PostBack("admin/TempletFile/filelist.aspx", Nothing, eventTarget:=target)
        Assert.DoesNotContain(">" & name & ".tordevik</a>", client.Get("admin/TempletFile/filelist.aspx"))
    End Sub

    <Fact>
    Public Sub SiteFileIsListedUploadedAndEdited()
        Dim client = site.AdminClient()
        Dim list = client.Get("admin/SiteFile/filelist.aspx")
        ' The site's root list links into each folder by a path query, here the template folder.
        Assert.Contains("filelist.aspx?path=template"">template</a>", list)
        ' The list's upload takes any folder of the site (here its root), and none outside it.
        Dim name = "s" & Guid.NewGuid().ToString("N").Substring(0, 6) & ".txt"
        Dim upload = WebUtility.HtmlDecode(Regex.Match(list, "href=""(\.\./Dialog/uploadtemplefile\.aspx\?path=[^""]+)""").Groups(1).Value).Replace("../", "admin/")
        ' After an upload the dialog returns to the site file list; LastUrl is URL-decoded first,
        ' so an encoded form of that address still matches.
        client.PostBack(upload, Fields(client.Get(upload)), "okButton", file:=Tuple.Create("FileUpload2", name, "uploaded"))
        Assert.Contains("/admin/SiteFile/filelist.aspx", WebUtility.UrlDecode(client.LastUrl))
        ' A file uploaded to the root is served at its bare name from the site's root.
        Assert.Equal("uploaded", client.Get(name))
        ' The path query is rewritten to "~/../", the folder above the site; Regex.Replace swaps
        ' everything from "path=" up to the next "&".
        client.PostBack(Regex.Replace(upload, "path=[^&]*", "path=~/../"), Fields(client.Get(upload)), "okButton", file:=Tuple.Create("FileUpload2", name, "outside"))
        Assert.False(IO.File.Exists(IO.Path.Combine(site.SiteDir, "..", name)))
        ' In the path query "%2f" is an encoded "/", so this lists template/default.
        Dim folder = client.Get("admin/SiteFile/filelist.aspx?path=template%2fdefault")
        Assert.Contains("edit.aspx?path=template%2fdefault%2fdefault.tordevik", folder)
        Dim edit = "admin/SiteFile/edit.aspx?path=template%2fdefault%2fdefault.tordevik"
        Dim form = client.Get(edit)
        ' The text area shows the file HTML-encoded; mapping "&gt;" to ">" lets this check match
        ' whether or not the page encodes ">", while "<" stays "&lt;".
        Assert.Contains("&lt;title>Tordevik&lt;/title>", form.Replace("&gt;", ">"))
        ' The new content keeps the <title>Tordevik</title> line, the same text that FrontTests
        ' checks on the front index, and adds a paragraph after it.
        client.PostBack(edit, Fields(form, New Dictionary(Of String, String) From {{"txtFileContent", "<title>Tordevik</title>" & vbLf & "<p>site</p>"}}), "btnOk")
        Assert.Contains("<p>site</p>", client.Get("template/default/default.tordevik"))
    End Sub

End Class
