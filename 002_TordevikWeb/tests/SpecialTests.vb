''' <summary>The special topics (admin/Special): list, add (holding content, or a link) and edit.</summary>
<Collection("site")>
Public Class SpecialTests

    ''' <summary>
    ''' The installed site shared through the "site" collection.
    ''' </summary>
    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    <Fact>
    Public Sub ContentSpecialNeedsItsTemplateAndIsListedAndEdited()
        Dim client = site.AdminClient()
        ' Six hex characters from a new GUID keep each run's special names apart.
        Dim name = "sp" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Const Add = "admin/Special/special_add.aspx?returnUrl=speciallist.aspx"
        Dim form = client.Get(Add)
        Dim values = New Dictionary(Of String, String) From {{"txtSpecialName", name}, {"txtSpecialCode", name}, {"txtSpecialHtmlPageName", "index.html"}}
        ' Without a template page the save must fail and show the template message on the page.
        Assert.Contains("专题页模板不能为空。", client.PostBack(Add, Fields(form, values), "btnSave"))
        values("txtListHtmlTempletPage") = "special.tordevik"
        ' dropUserGroup$0 ticks the first user-group box, value "1"; the edit check later expects
        ' UserGroups to hold "1".
        values("dropUserGroup$0") = "1"
        client.PostBack(Add, Fields(form, values), "btnSave")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Dim id = CInt(site.Scalar("SELECT SpecialId FROM tordevik_Specials WHERE SpecialName = @p0", name))
        ' The list links each special's name to its edit page by id.
        Assert.Contains("updatespecial.aspx?specialId=" & id & """>" & name & "</a>", client.Get("admin/Special/speciallist.aspx"))

        Dim edit = "admin/Special/updatespecial.aspx?specialId=" & id
        form = client.Get(edit)
        Assert.Contains("value=""special.tordevik""", form)
        ' Only the name is posted; the page name and user-group checks show that the other values
        ' survive the edit.
        client.PostBack(edit, Fields(form, New Dictionary(Of String, String) From {{"txtSpecialName", name & "x"}}), "btnSave")
        Assert.Equal(name & "x", site.Scalar("SELECT SpecialName FROM tordevik_Specials WHERE SpecialId = @p0", id))
        Assert.Equal("index.html", site.Scalar("SELECT SpecialHtmlPageName FROM tordevik_Specials WHERE SpecialId = @p0", id))
        Assert.Equal("1", site.Scalar("SELECT UserGroups FROM tordevik_Specials WHERE SpecialId = @p0", id))
    End Sub

    <Fact>
    Public Sub SpecialContentListShowsTheSpecialAndModelContentIsSearched()
        Dim client = site.AdminClient()
        Dim name = "sc" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Const Add = "admin/Special/speciallink_add.aspx"
        ' A link special is enough to open the content list, which shows the special's name and a
        ' model choice.
        client.PostBack(Add, Fields(client.Get(Add), New Dictionary(Of String, String) From {{"txtSpecialName", name}, {"txtSpecialCode", name}, {"txtUrlAddress", "http://127.0.0.1/"}}), "btnSave")
        Dim id = site.Scalar("SELECT SpecialId FROM tordevik_Specials WHERE SpecialName = @p0", name)
        Dim list = client.Get("admin/Special/specialcontentlist.aspx?specialId=" & id.ToString())
        Assert.Contains(">" & name & "</span>", list)
        Assert.Contains(">文章</option>", list)

        Const ColumnAdd = "admin/Column/generalcolumnadd.aspx"
        Dim form = client.Get(ColumnAdd)
        ' The article model's id is used both for the new column and as the selection dialog's
        ' moduleId.
        Dim model = Regex.Match(form, "<option value=""(\d+)"">文章</option>").Groups(1).Value
        client.PostBack(ColumnAdd, Fields(form, New Dictionary(Of String, String) From {{"txtColumnCName", name}, {"txtColumnCode", name}, {"dplModel", model}}), "Button5")
        Dim columnId = site.Scalar("SELECT ColumnId FROM tordevik_Columns WHERE ColumnName = @p0", name).ToString()
        Dim addNews = "admin/News/addnews.aspx?columnId=" & columnId
        ' The article title contains the unique name so the dialog search can find it.
        client.PostBack(addNews, Fields(client.Get(addNews), New Dictionary(Of String, String) From {{"txtTitle", name & " article"}, {"FCKContent", "<p>Body</p>"}}), "btnSave")
        Dim dialog = "admin/Dialog/selectmodelcontent.aspx?moduleId=" & model
        ' The search is limited to the new column and to the unique name as the key.
        Dim found = client.PostBack(dialog, Fields(client.Get(dialog), New Dictionary(Of String, String) From {{"drpChangeColumn", columnId}, {"txtKey", name}}), "btnSearch")
        Assert.Contains(name & " article", found)
        ' The second search posts back from the results page's own fields; a key no title contains
        ' must return nothing.
        Assert.DoesNotContain(name & " article", client.PostBack(dialog, Fields(found, New Dictionary(Of String, String) From {{"txtKey", "no such title"}}), "btnSearch"))
    End Sub

    <Fact>
    Public Sub LinkSpecialIsAddedAndGoesToItsAddress()
        Dim client = site.AdminClient()
        Dim name = "sl" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Const Add = "admin/Special/speciallink_add.aspx?returnUrl=speciallist.aspx"
        Dim form = client.Get(Add)
        client.PostBack(Add, Fields(form, New Dictionary(Of String, String) From {{"txtSpecialName", name}, {"txtSpecialCode", name}, {"txtUrlAddress", "/default.aspx?from=" & name}}), "btnSave")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        ' IsLink = 1 confirms that the special was stored as a link.
        Dim id = site.Scalar("SELECT SpecialId FROM tordevik_Specials WHERE SpecialName = @p0 AND IsLink = 1", name).ToString()
        Dim visitor As New SiteClient()
        ' A visitor who is not signed in opens the special; LastUrl comes from the response URI
        ' after redirects, so it must end with the stored address.
        visitor.Get("special.aspx?id=" & id)
        Assert.EndsWith("/default.aspx?from=" & name, visitor.LastUrl)
    End Sub

    <Fact>
    Public Sub SpecialDialogListsTheSpecialsTenAPage()
        Dim client = site.AdminClient()
        Dim name = "sd" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Const Add = "admin/Special/speciallink_add.aspx?returnUrl=speciallist.aspx"
        ' Eleven more specials guarantee at least two dialog pages of ten.
        For i = 1 To 11
            client.PostBack(Add, Fields(client.Get(Add), New Dictionary(Of String, String) From {{"txtSpecialName", name & i}, {"txtSpecialCode", name & i}, {"txtUrlAddress", "http://127.0.0.1/s"}}), "btnSave")
        Next
        ' Every special in the table is counted, including those from other tests, because the
        ' dialog lists them all.
        Dim count = CInt(site.Scalar("SELECT COUNT(*) FROM tordevik_Specials"))
        ' (count + 9) \ 10 rounds the page count up; for example, 23 specials give 32 \ 10 = 3
        ' pages.
        Dim pages = Enumerable.Range(1, (count + 9) \ 10).Select(Function(page) client.Get("admin/Dialog/selectspecial.aspx?page=" & page)).ToList()
        ' At least eleven specials exist, so the first page must be full at exactly ten.
        Assert.Equal(10, Regex.Matches(pages(0), "name=""specialId""").Count)
        ' Over all pages the number of specialId inputs must equal the table's count.
        Assert.Equal(count, pages.Sum(Function(page) Regex.Matches(page, "name=""specialId""").Count))
        For i = 1 To 11
            ' The leading space and closing </td> stop name1 from matching inside name10 or
            ' name11.
            Assert.Contains(" " & name & i & "</td>", String.Concat(pages))
        Next
    End Sub

End Class
