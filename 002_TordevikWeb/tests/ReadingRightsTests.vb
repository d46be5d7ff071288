''' <summary>
''' Who may read a column, a special topic and an article on the front pages, and the points that reading an article takes, as the admin
''' forms set them; members registered on the register page, their points given on admin/Users/addminusscore.aspx.
''' </summary>
<Collection("site")>
Public Class ReadingRightsTests

    Private ReadOnly site As InstalledSite
    Private ReadOnly admin As SiteClient
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own name. That name is
    ''' reused for the role, the column, the special and the article titles.
    ''' </summary>
    Private ReadOnly name As String = "read" & Guid.NewGuid().ToString("N").Substring(0, 6)
    ''' <summary>The user names of the members' sessions.</summary>
    Private ReadOnly userNames As New Dictionary(Of SiteClient, String)

    Public Sub New(site As InstalledSite)
        Me.site = site
        admin = site.AdminClient()
    End Sub

    ''' <summary>Posts the admin form <paramref name="path"/> with the fields changed (by short names) and, when given, the role's box of the list <paramref name="roles"/> checked.</summary>
    Private Sub Save(path As String, button As String, changes As Dictionary(Of String, String), Optional roles As String = Nothing, Optional roleId As String = Nothing)
        Dim form = admin.Get(path)
        ' The regex finds the generated name of the list box whose value is the role id. For
        ' example, name="ctl00$x$chkLstUser$2" value="5" gives that name. Posting the id under
        ' that name checks the box. The roles argument is a regex fragment, so a pattern such as
        ' "chkList\w+" also works.
        If roles IsNot Nothing Then changes(Regex.Match(form, "name=""([^""]*" & roles & "\$\d+)"" value=""" & roleId & """").Groups(1).Value) = roleId
        admin.PostBack(path, Forms.Fields(form, changes), button)
    End Sub

    ''' <summary>Adds to the column the article <paramref name="title"/> with the form's fields changed; its id.</summary>
    Private Function AddArticle(columnId As String, title As String, changes As Dictionary(Of String, String), Optional roleId As String = Nothing) As String
        changes("txtTitle") = title
        changes("FCKContent") = "<p>" & title & " body</p>"
        ' The role list is chkLstUser only when a role is given; otherwise Save leaves role boxes
        ' alone.
        Save("admin/News/addnews.aspx?columnId=" & columnId, "btnSave", changes, If(roleId Is Nothing, Nothing, "chkLstUser"), roleId)
        ' The id is returned as text because callers join it into URLs.
        Return site.Scalar("SELECT NewsId FROM tordevik_News WHERE Title = @p0", title).ToString()
    End Function

    ''' <summary>A role for the front's members; its id.</summary>
    Private Function AddRole() As String
        admin.PostBack("admin/Roles/add.aspx", Forms.Fields(admin.Get("admin/Roles/add.aspx"), New Dictionary(Of String, String) From {{"txtRoleName", name}}), "btnOk")
        Return site.Scalar("SELECT RoleId FROM tordevik_Roles WHERE RoleName = @p0", name).ToString()
    End Function

    ''' <summary>A member registered on the register page, signed in, put in the role and given points of score type 3 when asked.</summary>
    Private Function Member(Optional roleId As String = Nothing, Optional points As String = Nothing) As SiteClient
        Dim userName = "reader" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim client As New SiteClient()
        ' The identity function types the drawn code exactly as read.
        RegisterTests.Register(client, userName, "Reader-Pass-1", "Reader-Pass-1", Function(code) code)
        Dim userId = site.Scalar("SELECT UserId FROM tordevik_Users WHERE UserName = @p0", userName).ToString()
        ' The pattern "chkList\w+" reaches the role list on this page without knowing its full
        ' short name.
        If roleId IsNot Nothing Then Save("admin/Users/setuserinroles.aspx?userId=" & userId, "btnOk", New Dictionary(Of String, String), "chkList\w+", roleId)
        ' Score type "3" is the type whose balance Points reads from ExtScore3.
        If points IsNot Nothing Then Save("admin/Users/addminusscore.aspx?type=add&userId=" & userId, "btnSave", New Dictionary(Of String, String) From {{"txtScore", points}, {"drpScoreType", "3"}, {"txtReason", "given"}})
        MemberTests.SignIn(client, userName, "Reader-Pass-1", Function(code) code)
        ' The name is keyed by session so Points can find the member's row from the client alone.
        userNames(client) = userName
        Return client
    End Function

    Private Function Points(client As SiteClient) As Long
        Return CLng(site.Scalar("SELECT ExtScore3 FROM tordevik_Users WHERE UserName = @p0", userNames(client)))
    End Function

    ''' <summary>Asserts that the client reads the page (<paramref name="shows"/> in it), or is sent to sign in, or gets the refusal's message and not the page.</summary>
    Private Shared Sub Reads(client As SiteClient, path As String, shows As String, Optional refusal As String = Nothing)
        Dim html = client.Get(path)
        ' With no refusal the text must be shown. With any refusal it must be absent, and "login"
        ' means the check is a redirect to the sign-in page instead of a message.
        If refusal Is Nothing Then Assert.Contains(shows, html) Else Assert.DoesNotContain(shows, html)
        If refusal = "login" Then
            Assert.EndsWith("/login.aspx", client.LastUrl)
        ElseIf refusal IsNot Nothing Then
            Assert.Contains(refusal, html)
        End If
    End Sub

    <Fact>
    Public Sub ArticleReadsForWhomItsViewRightLetsIn()
        Dim roleId = AddRole()
        ' The first element of the returned pair is used as the column id.
        Dim columnId = New FrontTests(site).AddColumnAndArticle(admin, name)(0)
        ' The assertions show what each rdpurView value does. 1 lets anyone read, 2 needs a
        ' signed-in member, and 3 needs the role. Only the third article is given the role.
        Dim ids = {AddArticle(columnId, name & " open", New Dictionary(Of String, String) From {{"rdpurView", "1"}}),
                   AddArticle(columnId, name & " login", New Dictionary(Of String, String) From {{"rdpurView", "2"}}),
                   AddArticle(columnId, name & " role", New Dictionary(Of String, String) From {{"rdpurView", "3"}}, roleId)}
        Dim visitor As New SiteClient(), outsider = Member(), insider = Member(roleId)
        Reads(visitor, "news.aspx?id=" & ids(0), "open body")
        Reads(visitor, "news.aspx?id=" & ids(1), "login body", "login")
        Reads(visitor, "news.aspx?id=" & ids(2), "role body", "login")
        Reads(outsider, "news.aspx?id=" & ids(1), "login body")
        Reads(outsider, "news.aspx?id=" & ids(2), "role body", "您没有浏览此内容的权限")
        Reads(insider, "news.aspx?id=" & ids(2), "role body")
    End Sub

    <Fact>
    Public Sub ColumnAndSpecialOfARoleRefuseOthersAndAnArticleThatInheritsFollowsItsColumn()
        Dim roleId = AddRole()
        Dim form = admin.Get("admin/Column/generalcolumnadd.aspx")
        ' The model's id is not fixed, so it is taken from the form's option for the article
        ' model. rdpurView 3 with the role checked limits the column to that role.
        Save("admin/Column/generalcolumnadd.aspx", "Button5", New Dictionary(Of String, String) From {{"txtColumnCName", name}, {"txtColumnCode", name},
            {"dplModel", Regex.Match(form, "<option value=""(\d+)"">文章</option>").Groups(1).Value}, {"rdpurView", "3"}}, "dropUserGroup", roleId)
        Dim columnId = site.Scalar("SELECT ColumnId FROM tordevik_Columns WHERE ColumnName = @p0", name).ToString()
        ' The article is saved with no view setting of its own, so the outsider's refusal shows
        ' that it takes its column's rule.
        Dim newsId = AddArticle(columnId, name & " inherits", New Dictionary(Of String, String))
        Save("admin/Special/special_add.aspx?returnUrl=speciallist.aspx", "btnSave", New Dictionary(Of String, String) From {{"txtSpecialName", name}, {"txtSpecialCode", name},
            {"txtSpecialHtmlPageName", "index.html"}, {"txtListHtmlTempletPage", "special.tordevik"}, {"dropPurviewType", "3"}}, "dropUserGroup", roleId)
        Dim specialId = site.Scalar("SELECT SpecialId FROM tordevik_Specials WHERE SpecialName = @p0", name).ToString()
        Dim outsider = Member(), insider = Member(roleId)
        Reads(New SiteClient(), "column.aspx?id=" & columnId, "<h1>" & name, "login")
        For Each client In {outsider, insider}
            ' The outsider is refused on all three pages, and the insider reads all three.
            Dim refusal = If(client Is outsider, "您没有浏览此内容的权限", Nothing)
            Reads(client, "column.aspx?id=" & columnId, "<h1>" & name, refusal)
            Reads(client, "news.aspx?id=" & newsId, "inherits body", refusal)
            Reads(client, "special.aspx?id=" & specialId, "<h1>" & name, refusal)
        Next
    End Sub

    <Fact>
    Public Sub LeastScoreRefusesAMemberBelowItAndOnceChargedTakesThePointsOnTheFirstReadOnly()
        Dim columnId = New FrontTests(site).AddColumnAndArticle(admin, name)(0)
        ' drpScoreMin/txtMinScore require at least 5 points of type 3 but charge nothing. The rich
        ' member keeps 7 after reading.
        Dim least = "news.aspx?id=" & AddArticle(columnId, name & " least", New Dictionary(Of String, String) From {{"rdpurView", "1"}, {"drpScoreMin", "3"}, {"txtMinScore", "5"}})
        Dim once = "news.aspx?id=" & AddArticle(columnId, name & " once", New Dictionary(Of String, String) From {{"rdpurView", "1"}, {"charge", "radOnce"}, {"drpSpendScore", "3"}, {"txtSpendScore", "5"}})
        ' The poor member's 4 points are below the 5 both articles need, and the rich member's 7
        ' points are above it.
        Dim poor = Member(points:="4"), rich = Member(points:="7")
        Reads(New SiteClient(), once, "once body", "login")
        Reads(poor, least, "least body", "需要达到5积分才能阅读")
        Reads(poor, once, "once body", "阅读此文章需要5积分")
        ' A refused read charges nothing.
        Assert.Equal(4L, Points(poor))
        Reads(rich, least, "least body")
        Assert.Equal(7L, Points(rich))
        Reads(rich, once, "once body")
        Reads(rich, once, "once body")
        ' The first read of the once-charged article takes 5, so 7 becomes 2. The second read is
        ' free and leaves 2.
        Assert.Equal(2L, Points(rich))
        ' The newest log row records type 3, a change of −5, the new balance 2 and the article's
        ' title. Tests in one xUnit collection do not run in parallel, so no other test writes a
        ' log row in between.
        Assert.Equal("3|-5|2|阅读文章：" & name & " once", site.Scalar("SELECT ScoreType || '|' || ScoreChanged || '|' || NewScore || '|' || Reason FROM tordevik_ScoreLogs ORDER BY ScoreLogId DESC LIMIT 1"))
        ' At 2 points the rich member now falls below the 5-point minimum.
        Reads(rich, least, "least body", "积分不足")
    End Sub

    <Fact>
    Public Sub ChargedAgainAfterTheColumnsSetReadsOrTheArticlesSetHours()
        Dim form = admin.Get("admin/Column/generalcolumnadd.aspx")
        ' The column charges 2 points of type 3 and has txtTimes 1. As traced below, a read is
        ' charged, the next is free, and the one after is charged again.
        Save("admin/Column/generalcolumnadd.aspx", "Button5", New Dictionary(Of String, String) From {{"txtColumnCName", name}, {"txtColumnCode", name},
            {"dplModel", Regex.Match(form, "<option value=""(\d+)"">文章</option>").Groups(1).Value}, {"dropScordType", "3"}, {"txtSpendScore", "2"}, {"charge", "RadioButton2"}, {"txtTimes", "1"}})
        Dim columnId = site.Scalar("SELECT ColumnId FROM tordevik_Columns WHERE ColumnName = @p0", name).ToString()
        ' The article has no charge settings of its own, so it follows the column's settings.
        Dim byReads = "news.aspx?id=" & AddArticle(columnId, name & " reads", New Dictionary(Of String, String))
        Dim hoursId = AddArticle(columnId, name & " hours", New Dictionary(Of String, String) From {{"rdpurView", "1"}, {"charge", "radRepeat"}, {"charge2", "radHours"}, {"txtHours", "2"}, {"drpSpendScore", "3"}, {"txtSpendScore", "3"}})
        Dim reader = Member(points:="20")
        ' Starting from 20, the first read charges (18), the second is free (18) and the third
        ' charges again (16).
        For Each expected In {18L, 18L, 16L}
            Reads(reader, byReads, "reads body")
            Assert.Equal(expected, Points(reader))
        Next
        ' The hourly article charges 3 points per 2 hours. From 16, the first read takes 13 and a
        ' repeat within the window stays at 13.
        For Each expected In {13L, 13L, 10L}
            ' The recorded charge time is moved 3 hours back in SQLite, beyond the 2-hour window,
            ' so the next read costs 3 more and the balance becomes 10.
            If expected = 10L Then site.Execute("UPDATE tordevik_ReadCharges SET ChargeDate = datetime(ChargeDate, '-3 hours') WHERE NewsId = @p0", hoursId)
            Reads(reader, "news.aspx?id=" & hoursId, "hours body")
            Assert.Equal(expected, Points(reader))
        Next
    End Sub

End Class
