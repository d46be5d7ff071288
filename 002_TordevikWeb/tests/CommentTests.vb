''' <summary>The comment module's admin pages: the comments and their replies, the comments' vote groups and items.</summary>
<Collection("site")>
Public Class CommentTests

    ''' <summary>
    ''' This is the installed site shared by the xunit "site" collection; the comment rows here are
    ''' written both through it and through the admin pages.
    ''' </summary>
    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    <Fact>
    Public Sub CommentIsListedAuditedMarkedWonderfulRepliesShownAndDeleted()
        ' Written as the front pages write a visitor's comment; gives the new row's id.
        Const Insertion = "INSERT INTO tordevik_Comments (NewsId, ParentId, UserName, Ip, Content) VALUES (1, @p0, 'reader', '127.0.0.1', @p1); SELECT last_insert_rowid()"
        Dim text = "Comment " & Guid.NewGuid().ToString("N")
        ' The insert returns last_insert_rowid, which is the new comment's id. The comment is
        ' written with parent 0, and its reply is then written with that id as ParentId.
        Dim id = CLng(site.Execute(Insertion, 0, text))
        site.Execute(Insertion, id, "Reply to " & text)
        Dim client = site.AdminClient()
        Dim html = client.Get("admin/Comment/commentlist.aspx")
        Assert.Contains(text, html)
        ' Reads the name prefix, up to and including the last $, of the list row whose hidden
        ' CommentId holds id. Each control of that row, such as btnStatePass, CheckBox1 or btnDel,
        ' is posted as this prefix plus the control's name.
        Dim item = Regex.Match(html, "name=""([^""]*\$)HiddenFieldCommentId""[^>]*value=""" & id & """").Groups(1).Value
        Assert.NotEqual("", item)

        ' Passing the audit through the row's button sets State to 1.
        html = client.PostBack("admin/Comment/commentlist.aspx", Forms.Fields(html, New Dictionary(Of String, String)), eventTarget:=item & "btnStatePass")
        Assert.Equal(1L, site.Scalar("SELECT State FROM tordevik_Comments WHERE CommentId = @p0", id))
        ' LinkButtonWonderful acts on the rows whose CheckBox1 is ticked; here only this comment's
        ' row is ticked.
        client.PostBack("admin/Comment/commentlist.aspx", Forms.Fields(html, New Dictionary(Of String, String) From {{item & "CheckBox1", "on"}}), eventTarget:=Target(html, "LinkButtonWonderful"))
        Assert.Equal(True, site.Scalar("SELECT IsWonderful FROM tordevik_Comments WHERE CommentId = @p0", id))

        ' The reply list of the comment must show the reply that was written under it.
        Assert.Contains("Reply to " & text, client.Get("admin/Comment/commentreplylist.aspx?commentId=" & id))
        html = client.Get("admin/Comment/commentlist.aspx")
        ' The list is fetched again before the delete is posted. The count that follows checks
        ' that both the comment and its reply are gone.
        client.PostBack("admin/Comment/commentlist.aspx", Forms.Fields(html, New Dictionary(Of String, String)), eventTarget:=item & "btnDel")
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_Comments WHERE CommentId = @p0 OR ParentId = @p0", id))
    End Sub

    <Fact>
    Public Sub DeletedArticleTakesItsCommentsAndTheirReplies()
        Dim admin = site.AdminClient()
        Dim name = "gone" & Guid.NewGuid().ToString("N").Substring(0, 6)
        ' ids(0) is the column's id and ids(1) the article's id, as the list URL and the NewsId
        ' queries use them.
        Dim ids = New FrontTests(site).AddColumnAndArticle(admin, name)
        admin.PostBack("comment.aspx", New Dictionary(Of String, String) From {{"newsId", ids(1)}, {"content", name & " comment"}})
        Dim commentId = site.Scalar("SELECT CommentId FROM tordevik_Comments WHERE NewsId = @p0", ids(1))
        ' A reply is written straight into the table, so that the article's delete has a reply to
        ' remove along with the comment.
        site.Execute("INSERT INTO tordevik_Comments (NewsId, ParentId, UserName, Ip, Content) VALUES (@p0, @p1, 'reader', '127.0.0.1', 'reply')", ids(1), commentId)
        Assert.Contains(name & " comment", admin.Get("admin/Comment/commentlist.aspx"))
        Dim list = admin.Get("admin/News/newslist.aspx?columnId=" & ids(0))
        ' The article is deleted from its column's list; the btnDel target is chosen with the
        ' article's title as the third argument.
        admin.PostBack("admin/News/newslist.aspx?columnId=" & ids(0), Forms.Fields(list, New Dictionary(Of String, String)), eventTarget:=Target(list, "btnDel", name & " article"))
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_News WHERE NewsId = @p0", ids(1)))
        ' Neither the comment nor its reply may be left once the article has been deleted.
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_Comments WHERE NewsId = @p0 OR ParentId = @p1", ids(1), commentId))
        Assert.DoesNotContain(name & " comment", admin.Get("admin/Comment/commentlist.aspx"))
    End Sub

    <Fact>
    Public Sub VoteGroupAndItsItemsAreAddedEditedAndDeletedAndAnEmptyNameRefused()
        Dim client = site.AdminClient()
        Assert.Contains("href=""addgroup.aspx""", client.Get("admin/Comment/votegrouplist.aspx"))
        ' An empty group name is refused, and the error must appear in the page as a list item.
        Dim refused = client.PostBack("admin/Comment/addgroup.aspx", Forms.Fields(client.Get("admin/Comment/addgroup.aspx"), New Dictionary(Of String, String) From {{"txtGroupName", ""}}), "btnOk")
        Assert.Contains("<li>名称不能为空</li>", refused)
        ' The shared add, edit and delete cycle is run on the vote groups. For each group it
        ' makes, the callback runs the same cycle on that group's items, posting code "up" and
        ' IsEnable ticked, which must be stored as "up|1".
        NewsTests.AddEditDelete(client, "admin/Comment/", "votegrouplist.aspx", "addgroup.aspx", "editgroup.aspx", "txtGroupName", New Dictionary(Of String, String),
            Sub(name)
                Dim group = site.Scalar("SELECT GroupId FROM tordevik_CommentVoteGroups WHERE GroupName = @p0", name).ToString()
                NewsTests.AddEditDelete(client, "admin/Comment/", "voteitemlist.aspx?groupId=" & group, "addvoteitem.aspx?groupId=" & group, "editvoteitem.aspx", "txtItemName",
                    New Dictionary(Of String, String) From {{"txtItemCode", "up"}, {"CheckBoxIsEnable", "on"}},
                    Sub(itemName) Assert.Equal("up|1", site.Scalar("SELECT ItemCode || '|' || IsEnable FROM tordevik_CommentVoteItems WHERE ItemName = @p0 AND GroupId = @p1", itemName, group)),
                    "btnOk", "LinkButtonDelte")
            End Sub, "btnOk", "LinkButtonDelte")
    End Sub

    <Fact>
    Public Sub NewMemberGetsTheStartPointsAndEarnsTheCommentPoints()
        ' score=5 is the score kept in ExtScore5 and logged with ScoreType 5.
        Const EditPath = "admin/Settings/updatescoresetting.aspx?score=5"
        Dim admin = site.AdminClient()
        Dim name = "member" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim form = admin.Get(EditPath)
        ' Sets 7 points for a new member and 2 for each comment, on the score with settings 5.
        admin.PostBack(EditPath, Forms.Fields(form, New Dictionary(Of String, String) From {{"txtName", "贡献"}, {"txtUnit", "点"}, {"txtStart", "7"}, {"txtComment", "2"}}), "btnSave")
        Dim member As New SiteClient()
        ' Finally puts both values back to 0, so that members made by other tests get no points.
        ' The assertions on this member come after the reset.
        Try
            RegisterTests.Register(member, name, "Member-Pass-1", "Member-Pass-1", Function(code) code)
            ' The new member starts with the 7 points.
            Assert.Equal(7L, site.Scalar("SELECT ExtScore5 FROM tordevik_Users WHERE UserName = @p0", name))
            Dim newsId = New FrontTests(site).AddColumnAndArticle(admin, name)(1)
            MemberTests.SignIn(member, name, "Member-Pass-1", Function(code) code)
            member.PostBack("comment.aspx", New Dictionary(Of String, String) From {{"newsId", newsId}, {"content", name & " comment"}})
            ' Once the comment is posted, the member is redirected back to the article's news
            ' page.
            Assert.EndsWith("/news.aspx?id=" & newsId, member.LastUrl)
        Finally
            form = admin.Get(EditPath)
            admin.PostBack(EditPath, Forms.Fields(form, New Dictionary(Of String, String) From {{"txtStart", "0"}, {"txtComment", "0"}}), "btnSave")
        End Try
        ' 7 start points + 2 for the comment = 9. These points were earned before the settings
        ' were reset.
        Assert.Equal(9L, site.Scalar("SELECT ExtScore5 FROM tordevik_Users WHERE UserName = @p0", name))
        ' The newest log row of score 5 for this member must record the comment's reason, a change
        ' of 2 and a new total of 9.
        Assert.Equal("发表评论|2|9", site.Scalar("SELECT Reason || '|' || ScoreChanged || '|' || NewScore FROM tordevik_ScoreLogs WHERE ScoreType = 5 AND UserId = (SELECT UserId FROM tordevik_Users WHERE UserName = @p0) ORDER BY ScoreLogId DESC LIMIT 1", name))
    End Sub

End Class
