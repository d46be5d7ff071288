''' <summary>The classes of custom fields and their fields (admin/CustomFields).</summary>
<Collection("site")>
Public Class CustomFieldsTests

    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    <Fact>
    Public Sub ClassIsAddedListedRenamedAndDeleted()
        Dim client = site.AdminClient()
        client.Get("admin/CustomFields/fieldclassadd.aspx")
        client.PostBack("admin/CustomFields/fieldclassadd.aspx", New Dictionary(Of String, String) From {{"txtClassName", "Book fields"}}, "btnOk")
        Dim id = CInt(site.Scalar("SELECT FieldClassId FROM tordevik_CustomFieldClasses WHERE ClassName = 'Book fields'"))
        Assert.EndsWith("/admin/CustomFields/fieldadd.aspx?classId=" & id, client.LastUrl)
        Assert.Contains(">Book fields</span>", client.Get("admin/CustomFields/fieldclasslist.aspx"))

        Dim edit = "admin/CustomFields/fieldclassedit.aspx?classId=" & id
        Assert.Contains("value=""Book fields""", client.Get(edit))
        client.PostBack(edit, New Dictionary(Of String, String) From {{"txtClassName", "Ebook fields"}}, "btnOk")
        Assert.EndsWith("/admin/CustomFields/fieldclasslist.aspx", client.LastUrl)
        Assert.Equal("Ebook fields", site.Scalar("SELECT ClassName FROM tordevik_CustomFieldClasses WHERE FieldClassId = @p0", id))

        Dim delete = Regex.Match(client.Get("admin/CustomFields/fieldclasslist.aspx"), ">Ebook fields</span>[\s\S]*?__doPostBack\(&#39;([^&]+LinkDelete)&#39;").Groups(1).Value
        client.PostBack("admin/CustomFields/fieldclasslist.aspx", Nothing, eventTarget:=delete)
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_CustomFieldClasses WHERE FieldClassId = @p0", id))
    End Sub

    <Fact>
    Public Sub FieldIsAddedWithItsOptionsListedAndDeleted()
        Dim client = site.AdminClient()
        client.Get("admin/CustomFields/fieldclassadd.aspx")
        client.PostBack("admin/CustomFields/fieldclassadd.aspx", New Dictionary(Of String, String) From {{"txtClassName", "Film fields"}}, "btnOk")
        Dim id = CInt(site.Scalar("SELECT FieldClassId FROM tordevik_CustomFieldClasses WHERE ClassName = 'Film fields'"))
        Dim add = "admin/CustomFields/fieldadd.aspx?classId=" & id
        Dim fields = New Dictionary(Of String, String) From {{"txtFieldName", "9genre"}, {"txtName", "Genre"}, {"txtTool", "The genre"}, {"dplControl", "DropDownList"}, {"txtNum", "2"}}
        client.Get(add)
        Assert.Contains("字段名称不能为空，且只能为字母开头", client.PostBack(add, fields, "btnOk"))
        fields("txtFieldName") = "genre"
        Dim rows = client.PostBack(add, fields, "btnSet")
        Dim titles = Regex.Matches(rows, "name=""([^""]+\$txtTitle)""").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToList()
        client.PostBack(add, New Dictionary(Of String, String) From {{titles(0), "Drama"}, {titles(1), "Comedy"}}, "btnOk")
        Assert.EndsWith("/admin/CustomFields/fieldlist.aspx?classId=" & id, client.LastUrl)
        Assert.Equal("1|Drama" & vbLf & "2|Comedy", site.Scalar("SELECT Options FROM tordevik_CustomFields WHERE FieldName = 'genre'"))
        Dim list = client.Get("admin/CustomFields/fieldlist.aspx?classId=" & id)
        Assert.Contains(">genre</td>", list)

        Dim delete = Regex.Match(list, "__doPostBack\(&#39;([^&]+LinkDelete)&#39;").Groups(1).Value
        client.PostBack("admin/CustomFields/fieldlist.aspx?classId=" & id, Nothing, eventTarget:=delete)
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_CustomFields WHERE FieldClassId = @p0", id))
    End Sub

    <Fact>
    Public Sub FieldIsEditedFromTheListAndAnEmptyLabelRefused()
        Dim client = site.AdminClient()
        client.Get("admin/CustomFields/fieldclassadd.aspx")
        client.PostBack("admin/CustomFields/fieldclassadd.aspx", New Dictionary(Of String, String) From {{"txtClassName", "Music fields"}}, "btnOk")
        Dim classId = CInt(site.Scalar("SELECT FieldClassId FROM tordevik_CustomFieldClasses WHERE ClassName = 'Music fields'"))
        Dim add = "admin/CustomFields/fieldadd.aspx?classId=" & classId
        client.PostBack(add, Fields(client.Get(add), New Dictionary(Of String, String) From {{"txtFieldName", "label"}, {"txtName", "Label"}, {"txtTool", "Its label"}, {"dplControl", "SingleLineText"}, {"txtDefaultValue", "none"}}), "btnOk")
        Dim id = site.Scalar("SELECT FieldId FROM tordevik_CustomFields WHERE FieldName = 'label'").ToString()

        Dim list = "admin/CustomFields/fieldlist.aspx?classId=" & classId
        Dim form = client.PostBack(list, Nothing, eventTarget:=Target(client.Get(list), "linkEdit", ">label</td>"))
        Assert.EndsWith("/admin/CustomFields/fieldedit.aspx?fieldId=" & id, client.LastUrl)
        Assert.Contains("value=""Label""", form)
        Assert.Contains("value=""none""", form)
        Dim edit = "admin/CustomFields/fieldedit.aspx?fieldId=" & id
        Assert.Contains("<li>显示名称不能为空。</li>", client.PostBack(edit, Fields(form, New Dictionary(Of String, String) From {{"txtName", ""}}), "btnOk"))
        Dim rows = client.PostBack(edit, Fields(form, New Dictionary(Of String, String) From {{"txtName", "Record label"}, {"dplDataType", "Int32"}, {"dplControl", "RadioBoxList"}, {"txtNum", "2"}}), "btnSet")
        Dim titles = Regex.Matches(rows, "name=""([^""]+\$txtTitle)""").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToList()
        client.PostBack(edit, Fields(rows, New Dictionary(Of String, String) From {{titles(0), "Indie"}, {titles(1), "Major"}}), "btnOk")
        Assert.EndsWith("/admin/CustomFields/fieldlist.aspx?classId=" & classId, client.LastUrl)
        Assert.Equal("label|Record label|Int32|RadioBoxList|1|Indie" & vbLf & "2|Major",
            site.Scalar("SELECT FieldName || '|' || Name || '|' || FieldType || '|' || ControlType || '|' || Options FROM tordevik_CustomFields WHERE FieldId = @p0", id))
        client.Get("admin/CustomFields/fieldedit.aspx?fieldId=999999")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
    End Sub

    <Fact>
    Public Sub ColumnsFieldsAreShownOnItsArticleFormsSavedAndFilledIntoTheArticleAndARequiredOneLeftEmptyRefused()
        Dim client = site.AdminClient()
        Dim name = "cf" & Guid.NewGuid().ToString("N").Substring(0, 6)
        client.PostBack("admin/CustomFields/fieldclassadd.aspx", Fields(client.Get("admin/CustomFields/fieldclassadd.aspx"), New Dictionary(Of String, String) From {{"txtClassName", name}}), "btnOk")
        Dim classId = site.Scalar("SELECT FieldClassId FROM tordevik_CustomFieldClasses WHERE ClassName = @p0", name).ToString()
        Dim add = "admin/CustomFields/fieldadd.aspx?classId=" & classId
        client.PostBack(add, Fields(client.Get(add), New Dictionary(Of String, String) From {{"txtFieldName", name}, {"txtName", "Isbn " & name}, {"txtTool", "Its number"}, {"dplControl", "SingleLineText"}, {"txtDefaultValue", "none"}, {"rdRequired", "0"}}), "btnOk")
        Dim columnId = New FrontTests(site).AddColumnAndArticle(client, name)(0)
        Dim template = IO.Path.Combine(site.SiteDir, "template", "default", name & ".tordevik")
        IO.File.WriteAllText(template, "<p>{Title}: {" & name & "}</p>")
        Dim column = "admin/Column/generalcolumnedit.aspx?columnId=" & columnId
        client.PostBack(column, Fields(client.Get(column), New Dictionary(Of String, String) From {{"dplFieldClass", classId}, {"txtContentDynamicTempletPage", name & ".tordevik"}}), "Button5")

        Dim addNews = "admin/News/addnews.aspx?columnId=" & columnId
        Dim form = client.Get(addNews)
        Assert.Contains("Isbn " & name, form)
        Assert.Contains("name=""f_" & name & """ value=""none""", form)
        client.PostBack(addNews, Fields(form, New Dictionary(Of String, String) From {{"txtTitle", name & " refused"}, {"f_" & name, " "}}), "btnSave")
        Assert.Contains("Isbn " & name & "不能为空。", WebUtility.UrlDecode(client.LastUrl))
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_News WHERE Title = @p0", name & " refused"))
        client.PostBack(addNews, Fields(client.Get(addNews), New Dictionary(Of String, String) From {{"txtTitle", name & " book"}, {"f_" & name, "978-7"}}), "btnSave")
        Dim newsId = site.Scalar("SELECT NewsId FROM tordevik_News WHERE Title = @p0", name & " book").ToString()
        Assert.Equal("978-7", site.Scalar("SELECT FieldValue FROM tordevik_NewsFieldValues WHERE NewsId = @p0 AND FieldName = @p1", newsId, name))
        Assert.Contains("name=""f_" & name & """ value=""978-7""", client.Get("admin/News/updatenews.aspx?newsId=" & newsId))
        Assert.Contains("<p>" & name & " book: 978-7</p>", New SiteClient().Get("news.aspx?id=" & newsId))
        ' Removed, not to push another test's template off the template list's first page.
        IO.File.Delete(template)
    End Sub

End Class
