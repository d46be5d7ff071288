''' <summary>The variables pages: the templates' constants, text constants and collections of them, added, listed, edited and deleted; the text constants filled into the front templates.</summary>
<Collection("site")>
Public Class VariablesTests

    ''' <summary>
    ''' The shared installed site of the xUnit "site" collection, used by both tests.
    ''' </summary>
    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    <Fact>
    Public Sub ConstantsAreAddedListedEditedAndDeleted()
        Dim client = site.AdminClient()
        ' A six-hex-digit suffix from a new GUID keeps each run's names unique in the shared
        ' database.
        Dim name = "colors" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim form = client.Get("admin/variables/add.aspx")
        ' A name starting with a digit is refused, so the page stays on add.aspx instead of
        ' returning to the list.
        client.PostBack("admin/variables/add.aspx", Fields(form, New Dictionary(Of String, String) From {{"txtName", "1" & name}}), "btnOk")
        Assert.EndsWith("/admin/variables/add.aspx", client.LastUrl)
        ' RadioButtonListIsParent "1" makes a collection. Success redirects to the list.
        client.PostBack("admin/variables/add.aspx", Fields(form, New Dictionary(Of String, String) From {{"txtName", name}, {"RadioButtonListIsParent", "1"}, {"TextBoxDescription", "colours"}}), "btnOk")
        Assert.EndsWith("/admin/variables/list.aspx", client.LastUrl)
        ' A top-level collection has ParentId 0.
        Dim parentId = CLng(site.Scalar("SELECT VariableId FROM tordevik_Variables WHERE VariableName = @p0 AND IsParent = 1 AND ParentId = 0", name))

        Dim memberPath = "admin/variables/add.aspx?parentId=" & parentId
        form = client.Get(memberPath)
        client.PostBack(memberPath, Fields(form, New Dictionary(Of String, String) From {{"txtName", "red"}, {"txtContent", "#f00"}}), "btnOk")
        ' The member is stored under the collection's id.
        Dim memberId = CLng(site.Scalar("SELECT VariableId FROM tordevik_Variables WHERE ParentId = @p0 AND VariableName = 'red' AND Content = '#f00'", parentId))
        form = client.Get(memberPath)
        ' Adding a second "red" to the same collection is refused, even with different content.
        client.PostBack(memberPath, Fields(form, New Dictionary(Of String, String) From {{"txtName", "red"}, {"txtContent", "#e00"}}), "btnOk")
        Assert.Contains("常量名称" & ChrW(&H201C) & "red" & ChrW(&H201D) & "已存在。", client.Get(client.LastUrl))

        Dim list = client.Get("admin/variables/list.aspx")
        ' The closing quote pins the whole id, so id 12 does not match inside a link to id 123.
        Assert.Contains("add.aspx?parentId=" & parentId & """", list)
        Assert.Contains("edit.aspx?id=" & memberId & """", list)

        Dim editPath = "admin/variables/edit.aspx?id=" & memberId
        form = client.Get(editPath)
        Assert.Contains("#f00</textarea>", form)
        ' Only the content changes. The test then checks the stored value directly.
        client.PostBack(editPath, Fields(form, New Dictionary(Of String, String) From {{"txtContent", "#ff0000"}}), "btnOk")
        Assert.Equal("#ff0000", site.Scalar("SELECT Content FROM tordevik_Variables WHERE VariableId = @p0", memberId))

        list = client.Get("admin/variables/list.aspx")
        ' HiddenFieldId carries the id to delete. The event target is the delete link's UniqueID,
        ' found by its $-separated name.
        client.PostBack("admin/variables/list.aspx", New Dictionary(Of String, String) From {{"HiddenFieldId", parentId.ToString()}}, eventTarget:=Regex.Match(list, "[\w$]+\$LinkButtonDel").Value)
        ' Deleting the collection also removes its member.
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_Variables WHERE VariableId IN (@p0, @p1)", parentId, memberId))
    End Sub

    <Fact>
    Public Sub TextConstantsAreFilledIntoTheFrontTemplates()
        Dim client = site.AdminClient()
        Dim name = "note" & Guid.NewGuid().ToString("N").Substring(0, 6)
        ' One unique text constant holding HTML, and one named like the special's own
        ' {SpecialName} field.
        For Each constant In {Tuple.Create(name, "<em>constant</em>"), Tuple.Create("SpecialName", "not the special's name")}
            client.PostBack("admin/variables/add.aspx", Fields(client.Get("admin/variables/add.aspx"), New Dictionary(Of String, String) From {{"txtName", constant.Item1}, {"txtContent", constant.Item2}}), "btnOk")
        Next
        ' The upload link is HTML-decoded and "../" is mapped to "admin/", so the path is relative
        ' to the site root.
        Dim upload = WebUtility.HtmlDecode(Regex.Match(client.Get("admin/TempletFile/filelist.aspx"), "href=""(\.\./Dialog/uploadtemplefile\.aspx\?path=[^""]+)""").Groups(1).Value).Replace("../", "admin/")
        client.Get(upload)
        ' The template uses the special's field, the new constant and an unknown placeholder.
        client.PostBack(upload, New Dictionary(Of String, String), "okButton", file:=Tuple.Create("FileUpload2", name & ".tordevik", "<h1>{SpecialName}</h1><p>{" & name & "}</p><p>{nosuch}</p>"))
        Const Add = "admin/Special/special_add.aspx?returnUrl=speciallist.aspx"
        ' Creates a special whose list template is the uploaded file.
        client.PostBack(Add, Fields(client.Get(Add), New Dictionary(Of String, String) From {{"txtSpecialName", name}, {"txtSpecialCode", name}, {"txtSpecialHtmlPageName", "index.html"}, {"txtListHtmlTempletPage", name & ".tordevik"}}), "btnSave")

        ' Fetches the page with a fresh, anonymous client to see the front page as visitors get
        ' it.
        Dim special = New SiteClient().Get("special.aspx?id=" & site.Scalar("SELECT SpecialId FROM tordevik_Specials WHERE SpecialName = @p0", name).ToString())
        ' {SpecialName} shows the special's own name rather than the constant. The constant's HTML
        ' is inserted unescaped. The unknown placeholder stays as written.
        Assert.Equal("<h1>" & name & "</h1><p><em>constant</em></p><p>{nosuch}</p>", special)
    End Sub

End Class
