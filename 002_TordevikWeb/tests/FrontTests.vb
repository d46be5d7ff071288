''' <summary>The front site's pages: the index, a column with its approved articles, an approved article and a special with its approved articles, each from the site's templates, and the comment a signed-in user posts from an article, shown there.</summary>
<Collection("site")>
Public Class FrontTests

    ''' <summary>
    ''' The collection's shared installed site, which gives the admin client and the database
    ''' queries.
    ''' </summary>
    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    ''' <summary>Adds a column of articles named <paramref name="name"/> and in it the article "name article" (body "Front body"); gives their ids.</summary>
    Friend Function AddColumnAndArticle(admin As SiteClient, name As String) As String()
        ' The model is the option labelled 文章 in the column form's list; its numeric value is read
        ' from the page rather than assumed.
        Dim form = admin.Get("admin/Column/generalcolumnadd.aspx")
        Dim model = Regex.Match(form, "<option value=""(\d+)"">文章</option>").Groups(1).Value
        admin.PostBack("admin/Column/generalcolumnadd.aspx", Forms.Fields(form, New Dictionary(Of String, String) From {{"txtColumnCName", name}, {"txtColumnCode", name}, {"dplModel", model}}), "Button5")
        ' The GUID suffix makes the name unique, so the lookup by name finds just this column.
        Dim columnId = site.Scalar("SELECT ColumnId FROM tordevik_Columns WHERE ColumnName = @p0", name).ToString()
        form = admin.Get("admin/News/addnews.aspx?columnId=" & columnId)
        ' RadState is left as the form sets it; the draft in the test below sets it to 1 and is
        ' kept off the front, while this article is shown there.
        admin.PostBack("admin/News/addnews.aspx?columnId=" & columnId, Forms.Fields(form, New Dictionary(Of String, String) From {{"txtTitle", name & " article"}, {"FCKContent", "<p>Front body</p>"}}), "btnSave")
        ' The ids come back as strings in the order {columnId, newsId}.
        Return {columnId, site.Scalar("SELECT NewsId FROM tordevik_News WHERE Title = @p0", name & " article").ToString()}
    End Function

    <Fact>
    Public Sub IndexColumnAndArticleShowTheirTemplatesAndTheArticleTakesComments()
        Dim admin = site.AdminClient()
        Dim name = "front" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim ids = AddColumnAndArticle(admin, name)
        Dim columnId = ids(0), newsId = ids(1)
        Dim form = admin.Get("admin/News/addnews.aspx?columnId=" & columnId)
        ' A second article in the same column is saved as a draft, with RadState 1.
        admin.PostBack("admin/News/addnews.aspx?columnId=" & columnId, Forms.Fields(form, New Dictionary(Of String, String) From {{"txtTitle", name & " draft"}, {"RadState", "1"}}), "btnSave")
        ' The query also filters on State = 1, so it fails if the draft was not stored in that
        ' state.
        Dim draftId = site.Scalar("SELECT NewsId FROM tordevik_News WHERE Title = @p0 AND State = 1", name & " draft").ToString()

        ' The visitor's client never signs in, so it sees what any anonymous reader sees.
        Dim visitor As New SiteClient()
        Assert.Contains("<title>Tordevik</title>", visitor.Get(""))
        Dim column = visitor.Get("column.aspx?id=" & columnId)
        Assert.Contains("<h1>" & name & "</h1>", column)
        Assert.Contains("<li><a href=""news.aspx?id=" & newsId & """>" & name & " article</a></li>", column)
        Assert.DoesNotContain(name & " draft", column)
        ' The draft's own address answers 404, and it is left out of the column's list.
        visitor.Get("news.aspx?id=" & draftId)
        Assert.Equal(HttpStatusCode.NotFound, visitor.LastStatus)
        Dim article = visitor.Get("news.aspx?id=" & newsId)
        Assert.Contains("<h1>" & name & " article</h1>", article)
        Assert.Contains("<div><p>Front body</p></div>", article)
        Assert.Contains("<a href=""column.aspx?id=" & columnId & """>" & name & "</a>", article)
        ' The comment posts the newsId from the article's hidden field; content of one space is a
        ' blank comment.
        Dim comment = New Dictionary(Of String, String) From {{"newsId", Regex.Match(article, "name=""newsId"" value=""(\d+)""").Groups(1).Value}, {"content", " "}}
        ' The signed-in admin posts the blank comment, and the page answers with the message
        ' checked here instead of storing it.
        Assert.Contains("评论内容不能为空", admin.PostBack("comment.aspx", comment))
        comment("content") = name & " comment"
        ' A stored comment redirects back to its article.
        admin.PostBack("comment.aspx", comment)
        Assert.EndsWith("/news.aspx?id=" & newsId, admin.LastUrl)
        ' The anonymous visitor sees the comment as "user name: content".
        Assert.Contains("<li>" & site.AdminName & ": " & name & " comment</li>", visitor.Get("news.aspx?id=" & newsId))
        ' SQLite's "||" joins the stored row into one string, such as "<newsId>|<AdminName>|1", so
        ' one query checks article, author and state together.
        Assert.Equal(newsId & "|" & site.AdminName & "|1", site.Scalar("SELECT NewsId || '|' || UserName || '|' || State FROM tordevik_Comments WHERE Content = @p0", name & " comment"))
    End Sub

    <Fact>
    Public Sub ArticleWithItsOwnDynamicTemplateIsShownInIt()
        Dim admin = site.AdminClient()
        Dim name = "own" & Guid.NewGuid().ToString("N").Substring(0, 6)
        ' AddColumnAndArticle is used here only for its column id, element 0.
        Dim add = "admin/News/addnews.aspx?columnId=" & AddColumnAndArticle(admin, name)(0)
        ' txtDyModel names list.tordevik as this article's own template, in place of the content
        ' template.
        admin.PostBack(add, Fields(admin.Get(add), New Dictionary(Of String, String) From {{"txtTitle", name & " own"}, {"txtDyModel", "list.tordevik"}}), "btnSave")
        ' The list template shows the column's name where the content template shows the title.
        Assert.Contains("<h1>" & name & "</h1>", New SiteClient().Get("news.aspx?id=" & site.Scalar("SELECT NewsId FROM tordevik_News WHERE Title = @p0", name & " own").ToString()))
    End Sub

    <Fact>
    Public Sub SinglePageColumnIsShownAndLinkColumnGoesToItsAddress()
        Dim admin = site.AdminClient()
        Dim name = "one" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Const SingleAdd = "admin/Column/singlecolumnadd.aspx"
        ' A single-page column keeps its introduction HTML, shown on its column page.
        admin.PostBack(SingleAdd, Fields(admin.Get(SingleAdd), New Dictionary(Of String, String) From {{"txtColumnCName", name}, {"txtColumnCode", name}, {"txtIntroduction", "<p>About us</p>"}}), "Button3")
        Const LinkAdd = "admin/Column/linkcolumnadd.aspx"
        ' A link column stores only an address.
        admin.PostBack(LinkAdd, Fields(admin.Get(LinkAdd), New Dictionary(Of String, String) From {{"txtColumnCName", name & "l"}, {"txtColumnCode", name & "l"}, {"txtUrlAddress", "/default.aspx?from=" & name}}), "Button7")

        Dim visitor As New SiteClient()
        ' Single-page columns are stored with ColumnType 2 and link columns with ColumnType 1; the
        ' name holds only letters and digits, so it needs no escaping in the pattern, and \s*
        ' allows any whitespace between heading and body.
        Assert.Matches("<h1>" & name & "</h1>\s*<div><p>About us</p></div>", visitor.Get("column.aspx?id=" & site.Scalar("SELECT ColumnId FROM tordevik_Columns WHERE ColumnName = @p0 AND ColumnType = 2", name).ToString()))
        Assert.Equal(HttpStatusCode.OK, visitor.LastStatus)
        visitor.Get("column.aspx?id=" & site.Scalar("SELECT ColumnId FROM tordevik_Columns WHERE ColumnName = @p0 AND ColumnType = 1", name & "l").ToString())
        ' Opening the link column ends at its stored address, so the redirect is followed.
        Assert.EndsWith("/default.aspx?from=" & name, visitor.LastUrl)
    End Sub

    <Fact>
    Public Sub SpecialShowsItsTemplate()
        Dim admin = site.AdminClient()
        Dim name = "sp" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Const Add = "admin/Special/special_add.aspx?returnUrl=speciallist.aspx"
        admin.PostBack(Add, Fields(admin.Get(Add), New Dictionary(Of String, String) From {{"txtSpecialName", name}, {"txtSpecialCode", name}, {"txtSpecialHtmlPageName", "index.html"}, {"txtListHtmlTempletPage", "special.tordevik"}}), "btnSave")
        Dim id = site.Scalar("SELECT SpecialId FROM tordevik_Specials WHERE SpecialName = @p0", name).ToString()
        ' Two articles in column 7 join the special through hiddenFieldSpecialID, one with state 3
        ' and one with state 1; the special's page must list the first and leave out the second.
        For Each state In {"3", "1"}
            admin.PostBack("admin/News/addnews.aspx?columnId=7", Fields(admin.Get("admin/News/addnews.aspx?columnId=7"), New Dictionary(Of String, String) From {{"txtTitle", name & " " & state}, {"hiddenFieldSpecialID", id}, {"RadState", state}}), "btnSave")
        Next
        Dim newsId = site.Scalar("SELECT NewsId FROM tordevik_News WHERE Title = @p0", name & " 3").ToString()

        Dim visitor As New SiteClient()
        Dim page = visitor.Get("special.aspx?id=" & id)
        Assert.Contains("<h1>" & name & "</h1>", page)
        Assert.Contains("<li><a href=""news.aspx?id=" & newsId & """>" & name & " 3</a></li>", page)
        Assert.DoesNotContain(name & " 1", page)
        ' Id 0 matches no special and answers 404.
        visitor.Get("special.aspx?id=0")
        Assert.Equal(HttpStatusCode.NotFound, visitor.LastStatus)
    End Sub

End Class
