''' <summary>The front sign-in (login.aspx, with the code drawn by admin/antibot.ashx), the member area and sign-out.</summary>
<Collection("site")>
Public Class MemberTests

    ''' <summary>
    ''' Space-separated member pages, split at each use. Each must open at its own URL with status
    ''' 200, not by a redirect to login.
    ''' </summary>
    Private Const Pages = "member/default.aspx member/message/inbox.aspx member/message/outbox.aspx member/message/draftbox.aspx member/message/sendmessage.aspx " &
        "member/message/viewmessage.aspx member/message/editmessage.aspx member/message/downloadfile.aspx member/profile/changepassword.aspx"
    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    ''' <summary>Signs in with the form of the front's login.aspx, the code read from its drawn image as <paramref name="typed"/> types it.</summary>
    Friend Shared Function SignIn(client As SiteClient, name As String, password As String, typed As Func(Of String, String)) As String
        ' The code is read from the form's image and passed through typed before posting, so a
        ' test can send a wrong code. The page the post ends on is returned.
        Dim form = client.Get("login.aspx")
        Dim code = typed(ShellTests.ReadCode(client.GetBytes(Regex.Match(form, "<img src=""([^""]+)""").Groups(1).Value)))
        Return client.PostBack("login.aspx", New Dictionary(Of String, String) From {{"username", name}, {"password", password}, {"code", code}})
    End Function

    <Fact>
    Public Sub MemberSignsInOpensTheMemberAreaAndSignsOut()
        ' A user in no role still reaches every member page listed above.
        Dim name = New ShellTests(site).CreateUserInNoRole("Member-Pass-1")
        Dim client As New SiteClient()
        Assert.Contains("<form method=""post"" action=""login.aspx"">", client.Get("login.aspx"))
        SignIn(client, name, "Member-Pass-1", Function(code) code)
        Assert.EndsWith("/member/default.aspx", client.LastUrl)
        For Each page In Pages.Split(" "c)
            client.Get(page)
            Assert.EndsWith("/" & page, client.LastUrl)
            Assert.Equal(HttpStatusCode.OK, client.LastStatus)
        Next
        ' After sign-out the member area redirects back to login.
        client.Get("logout.aspx")
        Assert.EndsWith("/login.aspx", client.LastUrl)
        client.Get("member/message/inbox.aspx")
        Assert.EndsWith("/login.aspx", client.LastUrl)
    End Sub

    <Fact>
    Public Sub HomeShowsTheFrontMenuRowsOfTheMembersRolesAndTheShortcuts()
        Dim admin = site.AdminClient()
        Dim name = "member" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' The shortcut's name ends in "sc"; its link is checked on the member's home.
        Call New MenuRolesTests(site).AddShortcut(admin, "admin/Menu/usershortcutlist.aspx", name & "sc")
        admin.Get("admin/Roles/add.aspx")
        ' The new role shares the member's unique name, so it is found by RoleName.
        admin.PostBack("admin/Roles/add.aspx", New Dictionary(Of String, String) From {{"txtRoleName", name}}, "btnOk")
        Dim roleId = site.Scalar("SELECT RoleId FROM tordevik_Roles WHERE RoleName = @p0", name).ToString()
        Dim path = "admin/Roles/setfrontrolepermission.aspx?roleid=" & roleId
        ' The front inbox module's ParentId places the new menu row in the inbox's group.
        Dim inbox = site.Scalar("SELECT ModuleId FROM tordevik_Modules WHERE NavigateUrl = 'member/message/inbox.aspx' AND IsAdminModule = 0").ToString()
        Dim first = New MenuRolesTests(site).AddMenu(admin, "admin/Menu/addmenu.aspx?moduleId=" & site.Scalar("SELECT ParentId FROM tordevik_Modules WHERE ModuleId = @p0", inbox).ToString() & "&returnUrl=usermenulist.aspx", name & "m", "member/" & name & ".aspx")
        ' The role is given only the inbox and the new row, as comma-joined module ids. Outbox and
        ' change-password stay off its menu.
        admin.PostBack(path, New Dictionary(Of String, String) From {{"moduleId", inbox & "," & first}}, eventTarget:=Target(admin.Get(path), "btnOk"))
        Dim inRoles = "admin/Users/setuserinroles.aspx?userId=" & New UsersTests(site).AddUser(admin, name, "Member-Pass-1")
        ' The role checkbox has a name ending in chkList…$index and a value of roleId.
        Dim box = Regex.Match(admin.Get(inRoles), "name=""([^""]*chkList\w+\$\d+)"" value=""" & roleId & """").Groups(1).Value
        admin.PostBack(inRoles, New Dictionary(Of String, String) From {{box, roleId}}, "btnOk")

        ' SignIn returns the page the post ends on, the member's home.
        Dim home = SignIn(New SiteClient(), name, "Member-Pass-1", Function(code) code)
        Assert.Contains("<h1>" & name & "</h1>", home)
        ' The group's rows in their order (the added row's 0 before the inbox's 1).
        Assert.Matches("站内信：<a href=""../member/" & name & ".aspx"">" & name & "m</a></li>\s*<li>站内信：<a href=""../member/message/inbox.aspx"">收件箱</a>", home)
        Assert.Contains("快捷方式：<a href=""../News/newslist.aspx"">" & name & "sc</a>", home)
        ' The rows that the member's role does not hold are not shown.
        Assert.DoesNotContain("outbox.aspx", home)
        Assert.DoesNotContain("changepassword.aspx", home)
    End Sub

    <Fact>
    Public Sub WrongCodeWrongPasswordAndNoCodeAreRefused()
        Dim client As New SiteClient()
        ' The code is reversed with "x" appended. The extra x keeps it wrong even when reversing
        ' changes nothing, e.g. "1221".
        Assert.Contains("验证码不正确", SignIn(client, site.AdminName, site.AdminPassword, Function(code) StrReverse(code) & "x"))
        ' The wrong-password message appears exactly once on the page.
        Assert.Single(Regex.Matches(SignIn(client, site.AdminName, "not-" & site.AdminPassword, Function(code) code), "用户名或密码不正确"))
        ' An empty code counts as a wrong code.
        Assert.Contains("验证码不正确", client.PostBack("login.aspx", New Dictionary(Of String, String) From {{"username", site.AdminName}, {"password", site.AdminPassword}, {"code", ""}}))
        ' None of the refused attempts signed the session in.
        client.Get("member/default.aspx")
        Assert.EndsWith("/login.aspx", client.LastUrl)
    End Sub

    <Fact>
    Public Sub MemberChangesThePasswordGivingTheOldOne()
        Const Path = "member/profile/changepassword.aspx"
        Dim name = New ShellTests(site).CreateUserInNoRole("Member-Pass-1")
        Dim client As New SiteClient()
        SignIn(client, name, "Member-Pass-1", Function(code) code)
        Assert.Contains("name=""oldpassword""", client.Get(Path))
        ' A wrong old password is refused. The form is fetched again before the correct post.
        Assert.Contains("旧密码不正确", client.PostBack(Path, New Dictionary(Of String, String) From {{"oldpassword", "Member-Pass-9"}, {"password", "Member-Pass-2"}, {"repassword", "Member-Pass-2"}}))
        client.Get(Path)
        Assert.Contains("密码已修改", client.PostBack(Path, New Dictionary(Of String, String) From {{"oldpassword", "Member-Pass-1"}, {"password", "Member-Pass-2"}, {"repassword", "Member-Pass-2"}}))
        Dim other As New SiteClient()
        ' In a fresh session the old password no longer works and the new one does.
        Assert.Contains("用户名或密码不正确", SignIn(other, name, "Member-Pass-1", Function(code) code))
        SignIn(other, name, "Member-Pass-2", Function(code) code)
        Assert.EndsWith("/member/default.aspx", other.LastUrl)
    End Sub

    <Fact>
    Public Sub SettingsCloseTheSignInOrDropItsCodeAndWrongPasswordsLockTheMemberOut()
        Dim name = New ShellTests(site).CreateUserInNoRole("Member-Pass-1")
        Dim settings As New RegisterTests(site)
        Dim client As New SiteClient()
        ' Sign-in is closed and the code setting is sent as Nothing, with a limit of 3 failures.
        ' The Finally block restores open sign-in, required code and 5 tries, because other tests
        ' share the site.
        settings.SaveSettings(New Dictionary(Of String, String) From {{"RadioButtonListAllowLogin", "0"}, {"chkRequireCodeWhenLogin", Nothing}, {"txtMaxFailedPasswordCount", "3"}})
        Try
            Assert.Contains("网站已关闭登录", SignIn(client, name, "Member-Pass-1", Function(code) code))
            settings.SaveSettings(New Dictionary(Of String, String) From {{"RadioButtonListAllowLogin", "1"}})
            ' With the code dropped, its field is rendered hidden, and a post without any code
            ' signs in.
            Assert.Contains("<span style=""display:none"">验证码", client.Get("login.aspx"))
            client.PostBack("login.aspx", New Dictionary(Of String, String) From {{"username", name}, {"password", "Member-Pass-1"}})
            Assert.EndsWith("/member/default.aspx", client.LastUrl)
            Dim other As New SiteClient()
            ' Two failures under the limit of 3 leave the right password working.
            For attempt = 1 To 2
                Assert.Contains("用户名或密码不正确", SignIn(other, name, "Member-Pass-9", Function(code) code))
            Next
            SignIn(other, name, "Member-Pass-1", Function(code) code)
            Assert.EndsWith("/member/default.aspx", other.LastUrl)
            ' Three more failures lock the member out: the right password is then refused and
            ' IsLockedOut is set.
            For attempt = 1 To 3
                Assert.Contains("用户名或密码不正确", SignIn(other, name, "Member-Pass-9", Function(code) code))
            Next
            Assert.Contains("用户名或密码不正确", SignIn(other, name, "Member-Pass-1", Function(code) code))
            Assert.Equal(True, site.Scalar("SELECT IsLockedOut FROM tordevik_Users WHERE UserName = @p0", name))
            ' Unlocked by the administrator, the member has the full number of tries again.
            Dim admin = site.AdminClient(), list = admin.Get("admin/Users/list.aspx")
            ' The unlock posts the CheckBox1 in the row whose span holds the member's name, with
            ' btnUnLock as event target.
            admin.PostBack("admin/Users/list.aspx", New Dictionary(Of String, String) From {{Regex.Match(list, "name=""([^""]*CheckBox1)""[^>]*/>\s*</td>\s*<td[^>]*>\s*<span[^>]*>" & name & "<").Groups(1).Value, "on"}}, eventTarget:=Target(list, "btnUnLock"))
            ' After the unlock, one wrong try does not lock the member, and the right password
            ' signs in again.
            Assert.Contains("用户名或密码不正确", SignIn(other, name, "Member-Pass-9", Function(code) code))
            SignIn(other, name, "Member-Pass-1", Function(code) code)
            Assert.EndsWith("/member/default.aspx", other.LastUrl)
        Finally
            settings.SaveSettings(New Dictionary(Of String, String) From {{"RadioButtonListAllowLogin", "1"}, {"chkRequireCodeWhenLogin", "on"}, {"txtMaxFailedPasswordCount", "5"}})
        End Try
        ' With the settings restored, a post without a code is refused again.
        Assert.Contains("验证码不正确", client.PostBack("login.aspx", New Dictionary(Of String, String) From {{"username", name}, {"password", "Member-Pass-1"}}))
    End Sub

End Class
