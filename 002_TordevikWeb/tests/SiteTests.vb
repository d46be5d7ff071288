''' <summary>The Site pages: the list of sites, a new site, a site's settings, the current site's settings, and deleting a site.</summary>
<Collection("site")>
Public Class SiteTests

    ''' <summary>
    ''' The installed site shared through the "site" collection.
    ''' </summary>
    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    <Fact>
    Public Sub SiteIsAddedListedEditedAndDeleted()
        Dim client = site.AdminClient()
        Const AddPath = "admin/Site/addsite.aspx?returnUrl=sitelist.aspx"
        Dim name = "Site " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim form = client.Get(AddPath)
        ' An empty site name must be refused, so the post ends back on the add page instead of the
        ' message page.
        client.PostBack(AddPath, Fields(form, New Dictionary(Of String, String) From {{"txtSiteName", ""}, {"txtSiteDomain", "http://127.0.0.1/"}, {"txtPhysicalPath", "/srv/site"}}), "btnSave")
        Assert.EndsWith("/admin/Site/addsite.aspx?returnUrl=sitelist.aspx", client.LastUrl)
        client.PostBack(AddPath, Fields(form, New Dictionary(Of String, String) From {{"txtSiteName", name}, {"txtSiteDomain", "http://127.0.0.1/"}, {"txtPhysicalPath", "/srv/site"}}), "btnSave")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        ' The new row is also matched on defaults the test never set: default.html as the page,
        ' not dynamic and not absolute URLs.
        Dim siteId = CLng(site.Scalar("SELECT SiteId FROM tordevik_Sites WHERE SiteName = @p0 AND DefaultHtmlPage = 'default.html' AND IsDynamicView = 0 AND IsAbsoluteUrl = 0", name))

        Dim list = client.Get("admin/Site/sitelist.aspx")
        Assert.Contains(InstalledSite.SiteTitle, list)
        ' In the list's HTML the query string's & is written as &amp;.
        Assert.Contains("updatesite.aspx?id=" & siteId & "&amp;returnUrl=sitelist.aspx", list)

        Dim editPath = "admin/Site/updatesite.aspx?id=" & siteId & "&returnUrl=sitelist.aspx"
        form = client.Get(editPath)
        Assert.Contains("value=""" & name & """", form)
        ' Only the name changes; the count query shows that the physical path given at creation is
        ' kept.
        client.PostBack(editPath, Fields(form, New Dictionary(Of String, String) From {{"txtSiteName", name & " renamed"}}), "btnSave")
        Assert.Equal(1L, site.Scalar("SELECT COUNT(*) FROM tordevik_Sites WHERE SiteId = @p0 AND SiteName = @p1 AND PhysicalPath = '/srv/site'", siteId, name & " renamed"))

        list = client.Get("admin/Site/sitelist.aspx")
        ' Finds the event target of the first __doPostBack link after this site's edit link.
        ' Singleline lets .*? cross line breaks, and being lazy it stops at the nearest link.
        Dim delete = Regex.Match(list, "updatesite\.aspx\?id=" & siteId & "&amp;[^>]*>.*?__doPostBack\(&#39;([^&]+)&#39;", RegexOptions.Singleline).Groups(1).Value
        ' A post with no fields and that event target acts as a click on the delete link.
        client.PostBack("admin/Site/sitelist.aspx", Nothing, eventTarget:=delete)
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_Sites WHERE SiteId = @p0", siteId))
    End Sub

    <Fact>
    Public Sub CurrentSiteSettingsAreSaved()
        Dim client = site.AdminClient()
        Const Path = "admin/Site/sitenow.aspx"
        Dim form = client.Get(Path)
        Assert.Contains("value=""" & InstalledSite.SiteTitle & """", form)
        Assert.Contains("../service/physicalPath.asmx/js", form)
        ' Signed in, the service maps "/" to the site folder with exactly one trailing slash,
        ' wrapped in the JSON "d" property that ASP.NET script services return.
        Assert.Equal("{""d"":""" & site.SiteDir.TrimEnd("/"c) & "/""}", CallPhysicalPath(client, "/"))
        ' A new client carries no sign-in cookies, so the call must fail; GetResponse raises a
        ' WebException whose response holds the 500.
        Dim refused = Assert.Throws(Of WebException)(Function() CallPhysicalPath(New SiteClient(), "/"))
        Assert.Equal(HttpStatusCode.InternalServerError, CType(refused.Response, HttpWebResponse).StatusCode)
        client.PostBack(Path, Fields(form, New Dictionary(Of String, String) From {{"txtPhysicalPath", "/srv/www"}, {"txtSiteDomain", SiteClient.BaseUrl}}), "btnSave")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Assert.Equal("/srv/www", site.Scalar("SELECT PhysicalPath FROM tordevik_Sites WHERE SiteName = @p0", InstalledSite.SiteTitle))
    End Sub

    ''' <summary>Asks ~/admin/service/physicalPath.asmx for a virtual path's folder as the Site pages' script does (JSON).</summary>
    Private Shared Function CallPhysicalPath(client As SiteClient, virtualPath As String) As String
        ' Unlike SiteClient, this lets GetResponse throw on an error status, which the anonymous
        ' check relies on.
        Dim request = CType(WebRequest.Create(New Uri(New Uri(SiteClient.BaseUrl), "admin/service/physicalPath.asmx/GetPhysicalPath")), HttpWebRequest)
        request.CookieContainer = client.Cookies
        request.Method = "POST"
        request.ContentType = "application/json; charset=utf-8"
        ' The path is put into the JSON as it stands, so it must not contain quotes or
        ' backslashes.
        Dim body = Encoding.UTF8.GetBytes("{""virtualPath"":""" & virtualPath & """}")
        Using stream = request.GetRequestStream()
            stream.Write(body, 0, body.Length)
        End Using
        Using response = request.GetResponse(), reader As New StreamReader(response.GetResponseStream())
            Return reader.ReadToEnd()
        End Using
    End Function

End Class
