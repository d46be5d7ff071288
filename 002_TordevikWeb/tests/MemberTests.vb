''' <summary>The front sign-in (login.aspx, with the code drawn by admin/antibot.ashx), the member area and sign-out.</summary>
<Collection("site")>
Public Class MemberTests

    Private Const Pages = "member/default.aspx member/message/inbox.aspx member/message/outbox.aspx member/message/draftbox.aspx member/message/sendmessage.aspx " &
        "member/message/viewmessage.aspx member/message/editmessage.aspx member/message/downloadfile.aspx member/profile/changepassword.aspx"
    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    ''' <summary>Signs in on the front's login.aspx with the code read from the drawn image, as <paramref name="typed"/> types it.</summary>
    Friend Shared Function SignIn(client As SiteClient, name As String, password As String, typed As Func(Of String, String)) As String
        Dim code = typed(ShellTests.ReadCode(client.GetBytes("admin/antibot.ashx")))
        Return client.PostBack("login.aspx", New Dictionary(Of String, String) From {{"username", name}, {"password", password}, {"code", code}})
    End Function

    <Fact>
    Public Sub MemberSignsInOpensTheMemberAreaAndSignsOut()
        Dim name = New ShellTests(site).CreateUserInNoRole("Member-Pass-1")
        Dim client As New SiteClient()
        SignIn(client, name, "Member-Pass-1", Function(code) code)
        Assert.EndsWith("/member/default.aspx", client.LastUrl)
        For Each page In Pages.Split(" "c)
            client.Get(page)
            Assert.EndsWith("/" & page, client.LastUrl)
            Assert.Equal(HttpStatusCode.OK, client.LastStatus)
        Next
        client.Get("logout.aspx")
        Assert.EndsWith("/login.aspx", client.LastUrl)
        client.Get("member/message/inbox.aspx")
        Assert.EndsWith("/login.aspx", client.LastUrl)
    End Sub

    <Fact>
    Public Sub HomeShowsTheFrontMenuRowsOfTheMembersRolesAndTheShortcuts()
        Dim admin = site.AdminClient()
        Dim name = "member" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Call New MenuRolesTests(site).AddShortcut(admin, "admin/Menu/usershortcutlist.aspx", name & "sc")
        admin.Get("admin/Roles/add.aspx")
        admin.PostBack("admin/Roles/add.aspx", New Dictionary(Of String, String) From {{"txtRoleName", name}}, "btnOk")
        Dim roleId = site.Scalar("SELECT RoleId FROM tordevik_Roles WHERE RoleName = @p0", name).ToString()
        Dim path = "admin/Roles/setfrontrolepermission.aspx?roleid=" & roleId
        Dim inbox = site.Scalar("SELECT ModuleId FROM tordevik_Modules WHERE NavigateUrl = 'member/message/inbox.aspx' AND IsAdminModule = 0").ToString()
        admin.PostBack(path, New Dictionary(Of String, String) From {{"moduleId", inbox}}, eventTarget:=Target(admin.Get(path), "btnOk"))
        Dim inRoles = "admin/Users/setuserinroles.aspx?userId=" & New UsersTests(site).AddUser(admin, name, "Member-Pass-1")
        Dim box = Regex.Match(admin.Get(inRoles), "name=""([^""]*chkList\w+\$\d+)"" value=""" & roleId & """").Groups(1).Value
        admin.PostBack(inRoles, New Dictionary(Of String, String) From {{box, roleId}}, "btnOk")

        Dim home = SignIn(New SiteClient(), name, "Member-Pass-1", Function(code) code)
        Assert.Contains("<h1>" & name & "</h1>", home)
        Assert.Contains("站内信：<a href=""../member/message/inbox.aspx"">收件箱</a>", home)
        Assert.Contains("快捷方式：<a href=""../News/newslist.aspx"">" & name & "sc</a>", home)
        ' The rows that the member's role does not hold are not shown.
        Assert.DoesNotContain("outbox.aspx", home)
        Assert.DoesNotContain("changepassword.aspx", home)
    End Sub

    <Fact>
    Public Sub WrongCodeWrongPasswordAndNoCodeAreRefused()
        Dim client As New SiteClient()
        Assert.Contains("验证码不正确", SignIn(client, site.AdminName, site.AdminPassword, Function(code) StrReverse(code) & "x"))
        Assert.Single(Regex.Matches(SignIn(client, site.AdminName, "not-" & site.AdminPassword, Function(code) code), "用户名或密码不正确"))
        Assert.Contains("验证码不正确", client.PostBack("login.aspx", New Dictionary(Of String, String) From {{"username", site.AdminName}, {"password", site.AdminPassword}, {"code", ""}}))
        client.Get("member/default.aspx")
        Assert.EndsWith("/login.aspx", client.LastUrl)
    End Sub

End Class
