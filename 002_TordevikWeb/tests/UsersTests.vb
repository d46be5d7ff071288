''' <summary>The admin's users pages (admin/Users/*) and the signed-in user's own pages (admin/profile/*).</summary>
<Collection("site")>
Public Class UsersTests

    ''' <summary>
    ''' The shared installed site, from the "site" collection fixture; each test adds its own
    ''' uniquely named users, so tests can share one database.
    ''' </summary>
    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    ''' <summary>Adds a user through admin/Users/adduser.aspx and gives its id.</summary>
    Friend Function AddUser(client As SiteClient, name As String, password As String) As Integer
        ' Loads the form before posting it back, the same Get-then-PostBack order every postback
        ' in these tests keeps.
        client.Get("admin/Users/adduser.aspx")
        ' rblIsApproved "0" is the choice that test AddListEditAndRefuseATakenName expects to
        ' store IsApproved as true; the e-mail is derived from the name so later tests can find
        ' mails and fields by it.
        client.PostBack("admin/Users/adduser.aspx", New Dictionary(Of String, String) From {
            {"txtUserName", name}, {"txtPassword", password}, {"txtRePassword", password}, {"txtEmail", name & "@example.com"},
            {"txtSafeEmail", ""}, {"txtPasswordQuestion", "q"}, {"txtPasswordAnswer", "a"}, {"rblIsApproved", "0"}}, "btnOk")
        ' A successful save redirects to the shared message dialog, so the final URL is how every
        ' save in this class is checked.
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        ' The new id is read back from the database by the unique user name, since the page itself
        ' does not show it.
        Return CInt(site.Scalar("SELECT UserId FROM tordevik_Users WHERE UserName = @p0", name))
    End Function

    Private Shared Function NewName() As String
        ' Eight hex characters of a new Guid, for example "user3f2a9c1b", keep names unique across
        ' tests that share the site.
        Return "user" & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    <Fact>
    Public Sub AddListEditAndRefuseATakenName()
        Dim client = site.AdminClient()
        Dim name = NewName()
        Dim userId = AddUser(client, name, "User-Pass-1")
        ' Sent as rblIsApproved "0", the user is stored approved.
        Assert.Equal(True, site.Scalar("SELECT IsApproved FROM tordevik_Users WHERE UserId = @p0", userId))

        client.Get("admin/Users/adduser.aspx")
        ' Posting the same name a second time must be refused, with the page showing its message
        ' rather than redirecting.
        Dim refused = client.PostBack("admin/Users/adduser.aspx", New Dictionary(Of String, String) From {
            {"txtUserName", name}, {"txtPassword", "Other-Pass-1"}, {"txtRePassword", "Other-Pass-1"}, {"rblIsApproved", "0"}}, "btnOk")
        Assert.Contains("用户名已被占用", refused)
        ' Exactly one row with that name proves the refused post added no duplicate.
        Assert.Equal(1L, site.Scalar("SELECT COUNT(*) FROM tordevik_Users WHERE UserName = @p0", name))

        Assert.Contains(">" & name & "</span>", client.Get("admin/Users/list.aspx"))

        Dim edit = "admin/Users/edituser.aspx?userId=" & userId
        ' The edit form is pre-filled with the e-mail given at creation.
        Assert.Contains("value=""" & name & "@example.com""", client.Get(edit))
        client.PostBack(edit, New Dictionary(Of String, String) From {{"txtRealName", "Real Name"}, {"txtQQ", "12345"}, {"rblIsLockedOut", "0"}}, "btnOk")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Assert.Equal("Real Name", site.Scalar("SELECT RealName FROM tordevik_Users WHERE UserId = @p0", userId))
        Assert.Equal(True, site.Scalar("SELECT IsLockedOut FROM tordevik_Users WHERE UserId = @p0", userId))
        ' The e-mail was not posted, so the edit must keep the stored one.
        Assert.Equal(name & "@example.com", site.Scalar("SELECT Email FROM tordevik_Users WHERE UserId = @p0", userId))
    End Sub

    <Fact>
    Public Sub UserInTheAdministratorsRoleChangesOwnPassword()
        Dim admin = site.AdminClient()
        Dim name = NewName()
        Dim userId = AddUser(admin, name, "User-Pass-1")
        Dim roles = "admin/Users/setuserinroles.aspx?userId=" & userId
        Dim form = admin.Get(roles)
        Dim box = Text.RegularExpressions.Regex.Match(form, "name=""([^""]*chkListBack\$\d+)"" value=""1""").Groups(1).Value
        admin.PostBack(roles, New Dictionary(Of String, String) From {{box, "1"}}, "btnOk")
        Assert.Equal(1L, site.Scalar("SELECT COUNT(*) FROM tordevik_UsersInRoles WHERE UserId = @p0 AND RoleId = 1", userId))

        Dim client As New SiteClient()
        ' The new user signs in on a fresh client, with no session shared with the admin client.
        ShellTests.SignIn(client, name, "User-Pass-1", Function(code) code)
        client.Get("admin/profile/editpwd.aspx")
        Dim wrong = client.PostBack("admin/profile/editpwd.aspx", New Dictionary(Of String, String) From {
            {"txtOldPwd", "Not-The-Pass"}, {"txtPassword", "New-Pass-2"}, {"txtRePassword", "New-Pass-2"}}, "btnOk")
        ' A wrong old password is refused on the page, and the password is not changed.
        Assert.Contains("请填写正确的旧密码", wrong)
        client.PostBack("admin/profile/editpwd.aspx", New Dictionary(Of String, String) From {
            {"txtOldPwd", "User-Pass-1"}, {"txtPassword", "New-Pass-2"}, {"txtRePassword", "New-Pass-2"}}, "btnOk")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)

        Dim again As New SiteClient()
        ShellTests.SignIn(again, name, "New-Pass-2", Function(code) code)
        ' Only the new password is tried, and landing on default.aspx shows it took effect.
        Assert.EndsWith("/admin/default.aspx", again.LastUrl)
    End Sub

    <Fact>
    Public Sub RowMenuMailsTheActivationLinkAndOpensTheCardRecharge()
        Dim client = site.AdminClient()
        Dim name = NewName()
        AddUser(client, name, "User-Pass-1")
        Dim list = client.Get("admin/Users/list.aspx")
        ' Forms.Target finds the row menu's postback target in the row that shows this user's
        ' name, so the action hits this user and no other.
        client.PostBack("admin/Users/list.aspx", Nothing, eventTarget:=Forms.Target(list, "linkSetJiHuoEmial", ">" & name & "<"))
        ' The activation mail must hold a link to activeuser.aspx carrying the user name and a
        ' code.
        Assert.StartsWith("register/activeuser.aspx?username=" & name & "&code=", New RegisterTests(site).MailedLink(name & "@example.com", "activeuser.aspx"))
        client.PostBack("admin/Users/list.aspx", Nothing, eventTarget:=Forms.Target(list, "linkAddValue", ">" & name & "<"))
        Assert.Contains("/admin/PointCard/usecard.aspx?userId=", client.LastUrl)
        ' Follows the redirect to the recharge page and requires exactly one field ending in
        ' $txtUserName, pre-filled with the user.
        Assert.Equal(name, Forms.Fields(client.Get(New Uri(client.LastUrl).PathAndQuery.TrimStart("/"c))).Single(Function(field) field.Key.EndsWith("$txtUserName")).Value)
    End Sub

    <Fact>
    Public Sub SendMailLandsInTheMailFolder()
        Dim client = site.AdminClient()
        Dim name = NewName()
        Dim userId = AddUser(client, name, "User-Pass-1")
        Dim page = "admin/Users/sendmail.aspx?userId=" & userId
        Assert.Contains(name & "@example.com", client.Get(page))
        Dim subject = "Hello " & name
        client.PostBack(page, New Dictionary(Of String, String) From {{"txtSubject", subject}, {"txtContent", "Mail body"}}, "btnSend")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        ' Mails are written as .eml files into a "mail" folder beside the site directory.
        Dim folder = IO.Path.Combine(site.SiteDir, "..", "mail")
        ' Single fails on zero or several matches; the subject holds the unique user name, so
        ' other tests' mails cannot match.
        Dim mail = IO.Directory.GetFiles(folder, "*.eml").Select(Function(f) IO.File.ReadAllText(f)).Single(Function(text) text.Contains("Subject: " & subject))
        Assert.Contains("To: " & name & "@example.com", mail)
        Assert.Contains("Mail body", mail)
    End Sub

    <Fact>
    Public Sub EditPagesSaveWhatTheViewPagesShow()
        Dim client = site.AdminClient()
        Dim name = NewName()
        Dim userId = AddUser(client, name, "User-Pass-1")
        Dim query = "?userId=" & userId
        ' The current password hash, kept to prove later that editsafeinfo replaced it.
        Dim hash = site.Scalar("SELECT Password FROM tordevik_Users WHERE UserId = @p0", userId)
        ' One postback per edit page, keyed by page name; each value holds only the fields that
        ' page should save.
        Dim saves = New Dictionary(Of String, Dictionary(Of String, String)) From {
            {"editbaseinfo", New Dictionary(Of String, String) From {{"txtEmail", "base@example.com"}, {"rblIsApproved", "1"}}},
            {"editcontactinfo", New Dictionary(Of String, String) From {{"txtMobile", "13800000000"}, {"txtAddress", "No. 1 Road"}}},
            {"editdetailinfo", New Dictionary(Of String, String) From {{"txtNickname", "Nick"}, {"rblSex", "1"}, {"dplIDType", "3"}}},
            {"editsafeinfo", New Dictionary(Of String, String) From {{"txtSafeEmail", "safe@example.com"}, {"txtPassword", "Safe-Pass-3"}, {"txtRePassword", "Safe-Pass-3"}}},
            {"editscore", New Dictionary(Of String, String) From {{"txtScore", "7"}, {"txtExtScore2", "3"}}}}
        For Each save In saves
            client.Get("admin/Users/" & save.Key & ".aspx" & query)
            client.PostBack("admin/Users/" & save.Key & ".aspx" & query, save.Value, "btnOk")
            Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Next
        ' Sent as rblIsApproved "1", the view shows the label the test expects for a user who is
        ' not approved, after the new e-mail.
        Assert.Matches("lblEmail"">base@example\.com<[\s\S]*lblIsApproved"">否<", client.Get("admin/Users/viewbaseinfo.aspx" & query))
        Assert.Contains(">13800000000<", client.Get("admin/Users/viewcontactinfo.aspx" & query))
        Dim detail = client.Get("admin/Users/viewdetailinfo.aspx" & query)
        ' dplIDType "3" must show this label for the ID type; rblSex "1" is checked by the label
        ' two lines below.
        Assert.Contains(">学生证<", detail)
        Assert.Contains(">Nick<", detail)
        Assert.Contains(">女<", detail)
        ' Lazy matching finds a cell holding 0 and, later in the page, a cell holding 3, the value
        ' posted as txtExtScore2.
        Assert.Matches(">\s*0\s*</td>[\s\S]*?>\s*3\s*</td>", client.Get("admin/Users/viewscoreinfo.aspx" & query))
        ' The combined view must show data from both the contact page and the detail page.
        Dim all = client.Get("admin/Users/viewuser.aspx" & query)
        Assert.Contains(">No. 1 Road<", all)
        Assert.Contains(">Nick<", all)
        ' The score is checked in the database, since the score view is matched only by the cells
        ' above.
        Assert.Equal(7L, site.Scalar("SELECT Score FROM tordevik_Users WHERE UserId = @p0", userId))
        Assert.Equal("safe@example.com", site.Scalar("SELECT SafeEmail FROM tordevik_Users WHERE UserId = @p0", userId))
        ' The hash changed, so the password posted on editsafeinfo was saved.
        Assert.NotEqual(hash, site.Scalar("SELECT Password FROM tordevik_Users WHERE UserId = @p0", userId))
    End Sub

    <Fact>
    Public Sub ListLocksCheckedUsersSetsTheirRolesAndDeletesARow()
        Dim client = site.AdminClient()
        Dim names = {NewName(), NewName()}
        Dim ids = names.Select(Function(name) AddUser(client, name, "User-Pass-1")).ToArray()
        Dim list = client.Get("admin/Users/list.aspx")
        ' For each user, finds the CheckBox1 input in the table row whose next cell shows that
        ' user's name, matching ids by index i.
        Dim boxes = ids.Select(Function(id, i) Regex.Match(list, "name=""([^""]*CheckBox1)""[^>]*/>\s*</td>\s*<td[^>]*>\s*<span[^>]*>" & names(i) & "<").Groups(1).Value).ToArray()
        ' Checked boxes post as "on"; the lock button is raised as the event target.
        client.PostBack("admin/Users/list.aspx", boxes.ToDictionary(Function(box) box, Function(box) "on"), eventTarget:=Target(list, "btnLock"))
        Assert.Equal(2L, site.Scalar("SELECT COUNT(*) FROM tordevik_Users WHERE IsLockedOut = 1 AND UserId IN (@p0, @p1)", ids(0), ids(1)))
        Dim locked As New SiteClient()
        ShellTests.SignIn(locked, names(0), "User-Pass-1", Function(code) code)
        ' A locked user's sign-in ends back on the login page.
        Assert.EndsWith("/admin/login.aspx", locked.LastUrl)

        list = client.Get("admin/Users/list.aspx")
        ' The batch link redirects to setrolesbatch.aspx with the checked users' ids in its
        ' address.
        client.PostBack("admin/Users/list.aspx", boxes.ToDictionary(Function(box) box, Function(box) "on"), eventTarget:=Target(list, "linkBatch"))
        Assert.Contains("setrolesbatch.aspx?userIds=", client.LastUrl)
        Dim batch = New Uri(client.LastUrl).PathAndQuery.TrimStart("/"c)
        Dim form = client.Get(batch)
        ' Rewrites the reversed name order into the forward one, so the page may list the two
        ' users in either order.
        Assert.Contains(names(0) & ", " & names(1), form.Replace(names(1) & ", " & names(0), names(0) & ", " & names(1)))
        Dim box1 = Regex.Match(form, "name=""([^""]*chkListBack\$\d+)"" value=""1""").Groups(1).Value
        client.PostBack(batch, New Dictionary(Of String, String) From {{box1, "1"}}, "btnOk")
        Assert.Equal(2L, site.Scalar("SELECT COUNT(*) FROM tordevik_UsersInRoles WHERE RoleId = 1 AND UserId IN (@p0, @p1)", ids(0), ids(1)))

        list = client.Get("admin/Users/list.aspx")
        ' Lazily takes the first btnDel postback target after names(0), which is the delete button
        ' in that user's row.
        Dim delete = Regex.Match(list, ">" & names(0) & "<[\s\S]*?__doPostBack\(&#39;([^&]*btnDel)&#39;").Groups(1).Value
        client.PostBack("admin/Users/list.aspx", Nothing, eventTarget:=delete)
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_Users WHERE UserId = @p0", ids(0)))
        ' Deleting the user also removed its role rows.
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_UsersInRoles WHERE UserId = @p0", ids(0)))
        Assert.DoesNotContain(">" & names(0) & "<", client.Get("admin/Users/list.aspx"))
        ' A search for names(1) must return its row, and exactly one CheckBox1 means the search
        ' found that single user.
        Dim found = client.PostBack("admin/Users/list.aspx", New Dictionary(Of String, String) From {{"txtKey", names(1)}, {"useDetail", "0"}, {"groupList", "1"}}, "btnSearch")
        Assert.Contains(">" & names(1) & "<", found)
        Assert.Single(Regex.Matches(found, "CheckBox1""").Cast(Of Match)())
    End Sub

    ''' <summary>The users list, and the other lists whose pager opens a page by its address, keep their search in that address:
    ''' page 2 of a search is page 2 of what it found.</summary>
    <Fact>
    Public Sub ListsKeepTheSearchInTheAddressThatTheirPagesOpen()
        Dim client = site.AdminClient()
        Dim key = "paged" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' Eleven users sharing the random key prefix, for example "paged1a2b3c4d1" to
        ' "paged1a2b3c4d11", are inserted straight into the table, more than one page's worth.
        For i = 1 To 11
            site.Execute("INSERT INTO tordevik_Users (UserName, Password, PasswordSalt, PasswordFormat, Email, PasswordQuestion, PasswordAnswer, IsApproved, LastLoginIp) VALUES (@p0, '', '', '明文', @p1, '', '', 1, '')", key & i, key & i & "@example.com")
        Next
        client.Get("admin/Users/list.aspx")
        Dim found = client.PostBack("admin/Users/list.aspx", New Dictionary(Of String, String) From {{"txtKey", key}, {"useDetail", "0"}, {"groupList", "0"}}, "btnSearch")
        ' Takes the pager's "?…page=2…" href, HTML-decodes its &amp; separators and opens it on
        ' list.aspx.
        Dim second = client.Get("admin/Users/list.aspx" & WebUtility.HtmlDecode(Regex.Match(found, "href=""(\?[^""]*page=2[^""]*)""").Groups(1).Value))
        ' With 11 matches, a single row on page 2 shows that the page keeps the search, since an
        ' unfiltered second page would hold the site's other users.
        Assert.Single(Regex.Matches(second, "CheckBox1""").Cast(Of Match)())
        Assert.Contains(">" & key, second)
        ' The search box on page 2 still shows the key.
        Assert.Contains("value=""" & key & """", second)

        Const SpecialAdd = "admin/Special/speciallink_add.aspx"
        ' A special is created with the key as its name, so specialcontentlist.aspx below has a
        ' specialId to open.
        client.PostBack(SpecialAdd, Fields(client.Get(SpecialAdd), New Dictionary(Of String, String) From {{"txtSpecialName", key}, {"txtSpecialCode", key}, {"txtUrlAddress", "http://127.0.0.1/"}}), "btnSave")
        For Each list In {"Advertisement/adlist.aspx", "Advertisement/adpostionlist.aspx", "ebook/booklist.aspx", "PointCard/cardlist.aspx", "Comment/commentlist.aspx", "News/newsauthorlist.aspx",
                          "News/newslist.aspx", "Menu/proprtyshortcut.aspx", "Dialog/selectmodelcontent.aspx?moduleId=1",
                          "Special/specialcontentlist.aspx?specialId=" & site.Scalar("SELECT SpecialId FROM tordevik_Specials WHERE SpecialName = @p0", key).ToString()}
            Dim html = client.Get("admin/" & list)
            ' The search box name differs per list (txtKey, TextBoxKey or txtSearch); the group
            ' captures its full name, with the container prefix.
            Dim box = Regex.Match(html, "name=""([^""]*\$(?:txtKey|TextBoxKey|txtSearch))""").Groups(1).Value
            html = client.PostBack("admin/" & list, Fields(html, New Dictionary(Of String, String) From {{box, key}}), "btnSearch")
            ' After the search the client ends on an address carrying key=, so that list's pages
            ' open with the search kept.
            Assert.Contains("key=" & key, client.LastUrl)
            Assert.Contains("value=""" & key & """", html)
        Next
    End Sub

    <Fact>
    Public Sub ScoreAddedShowsInTheScoreLog()
        Dim client = site.AdminClient()
        Dim userId = AddUser(client, NewName(), "User-Pass-1")
        ' type=minus turns the entered amount into a deduction: 5 from a new user's score gives
        ' -5.
        Dim page = "admin/Users/addminusscore.aspx?type=minus&userId=" & userId
        client.Get(page)
        ' A value that is not a number is refused on the page with a message.
        Assert.Contains("积分应为数字", client.PostBack(page, New Dictionary(Of String, String) From {{"txtScore", "x"}, {"drpScoreType", "0"}}, "btnSave"))
        client.PostBack(page, New Dictionary(Of String, String) From {{"txtScore", "5"}, {"drpScoreType", "0"}, {"txtReason", "Late reply"}}, "btnSave")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Assert.Equal(-5L, site.Scalar("SELECT Score FROM tordevik_Users WHERE UserId = @p0", userId))
        ' The log row shows -5 twice, then a cell of any text, then the reason.
        Assert.Matches(">-5</td><td[^>]*>-5</td><td[^>]*>[^<]*</td><td>Late reply</td>", client.Get("admin/Users/viewscore.aspx?userId=" & userId))
    End Sub

    <Fact>
    Public Sub AvatarsAreAddedEditedAndDeleted()
        Dim client = site.AdminClient()
        ' A unique image path, so the database and list lookups match only this avatar.
        Dim url = "/images/" & NewName() & ".gif"
        client.Get("admin/UserPic/addpic.aspx")
        client.PostBack("admin/UserPic/addpic.aspx", New Dictionary(Of String, String) From {{"txtUrl", url}, {"txtOrder", "3"}}, "btnOk")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Dim picId = CLng(site.Scalar("SELECT PicId FROM tordevik_UserPics WHERE Url = @p0", url))
        Assert.Contains(url, client.Get("admin/UserPic/list.aspx"))

        Dim edit = "admin/UserPic/editpic.aspx?id=" & picId
        Assert.Contains("value=""" & url & """", client.Get(edit))
        ' The edited URL gains "?2"; only the order is checked in the database.
        client.PostBack(edit, New Dictionary(Of String, String) From {{"txtUrl", url & "?2"}, {"txtOrder", "4"}}, "btnOk")
        Assert.Equal(4L, site.Scalar("SELECT [Order] FROM tordevik_UserPics WHERE PicId = @p0", picId))

        Dim list = client.Get("admin/UserPic/list.aspx")
        ' Regex.Escape keeps the dot in the path literal; the match is on the URL prefix, so the
        ' "?2" that follows still matches.
        Dim box = Regex.Match(list, "name=""([^""]*CheckBox1)""[^>]*/>\s*</td>\s*<td[^>]*>\s*" & Regex.Escape(url)).Groups(1).Value
        client.PostBack("admin/UserPic/list.aspx", New Dictionary(Of String, String) From {{box, "on"}}, eventTarget:=Target(list, "btnDel"))
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_UserPics WHERE PicId = @p0", picId))
    End Sub

    <Fact>
    Public Sub SignedInUserEditsAndViewsOwnInfo()
        Dim client = site.AdminClient()
        ' A mobile number of "139" and eight more characters, new on every run, so the view proves
        ' this save.
        Dim mobile = "139" & Guid.NewGuid().GetHashCode().ToString("D8").Substring(0, 8)
        client.Get("admin/profile/editcontactinfo.aspx")
        client.PostBack("admin/profile/editcontactinfo.aspx", New Dictionary(Of String, String) From {{"txtMobile", mobile}}, "btnOk")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Assert.Contains(">" & mobile & "<", client.Get("admin/profile/viewcontactinfo.aspx"))
        Assert.Contains(">" & site.AdminName & "<", client.Get("admin/profile/viewbaseinfo.aspx"))
        client.Get("admin/profile/editdetailinfo.aspx")
        client.PostBack("admin/profile/editdetailinfo.aspx", New Dictionary(Of String, String) From {{"txtSignature", "<b>Admin</b>"}}, "btnOk")
        ' The signature's markup is shown HTML-encoded, not rendered.
        Assert.Contains("&lt;b&gt;Admin&lt;/b&gt;", client.Get("admin/profile/viewdetailinfo.aspx"))
        Assert.Contains("value=""" & mobile & """", client.Get("admin/profile/editcontactinfo.aspx"))
        Assert.Contains(">" & site.AdminName & "<", client.Get("admin/profile/editbaseinfo.aspx"))
        client.Get("admin/profile/editsafeinfo.aspx")
        client.PostBack("admin/profile/editsafeinfo.aspx", New Dictionary(Of String, String) From {{"txtPasswordQuestion", "Pet?"}, {"txtPasswordAnswer", "Cat"}}, "btnOk")
        Assert.Equal("Pet?", site.Scalar("SELECT PasswordQuestion FROM tordevik_Users WHERE UserName = @p0", site.AdminName))
        Dim safe = client.Get("admin/profile/editsafeinfo.aspx")
        ' The second save posts the form's current fields with only the answer changed, so the
        ' question must stay "Pet?".
        client.PostBack("admin/profile/editsafeinfo.aspx", Fields(safe, New Dictionary(Of String, String) From {{"txtPasswordAnswer", "Dog"}}), "btnOk")
        Assert.Equal("Pet?", site.Scalar("SELECT PasswordQuestion FROM tordevik_Users WHERE UserName = @p0", site.AdminName))
    End Sub

End Class
