''' <summary>The admin's users pages (admin/Users/*) and the signed-in user's own pages (admin/profile/*).</summary>
<Collection("site")>
Public Class UsersTests

    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    ''' <summary>Adds a user through admin/Users/adduser.aspx and gives its id.</summary>
    Private Function AddUser(client As SiteClient, name As String, password As String) As Integer
        client.Get("admin/Users/adduser.aspx")
        Dim html = client.PostBack("admin/Users/adduser.aspx", New Dictionary(Of String, String) From {
            {"txtUserName", name}, {"txtPassword", password}, {"txtRePassword", password}, {"txtEmail", name & "@example.com"},
            {"txtSafeEmail", ""}, {"txtPasswordQuestion", "q"}, {"txtPasswordAnswer", "a"}, {"rblIsApproved", "0"}}, "btnOk")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Return CInt(site.Scalar("SELECT UserId FROM tordevik_Users WHERE UserName = @p0", name))
    End Function

    Private Shared Function NewName() As String
        Return "user" & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    <Fact>
    Public Sub AddListEditAndRefuseATakenName()
        Dim client = site.AdminClient()
        Dim name = NewName()
        Dim userId = AddUser(client, name, "User-Pass-1")
        Assert.Equal(True, site.Scalar("SELECT IsApproved FROM tordevik_Users WHERE UserId = @p0", userId))

        client.Get("admin/Users/adduser.aspx")
        Dim refused = client.PostBack("admin/Users/adduser.aspx", New Dictionary(Of String, String) From {
            {"txtUserName", name}, {"txtPassword", "Other-Pass-1"}, {"txtRePassword", "Other-Pass-1"}, {"rblIsApproved", "0"}}, "btnOk")
        Assert.Contains("用户名已被占用", refused)
        Assert.Equal(1L, site.Scalar("SELECT COUNT(*) FROM tordevik_Users WHERE UserName = @p0", name))

        Assert.Contains(">" & name & "</span>", client.Get("admin/Users/list.aspx"))

        Dim edit = "admin/Users/edituser.aspx?userId=" & userId
        Assert.Contains("value=""" & name & "@example.com""", client.Get(edit))
        client.PostBack(edit, New Dictionary(Of String, String) From {{"txtRealName", "Real Name"}, {"txtQQ", "12345"}, {"rblIsLockedOut", "0"}}, "btnOk")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Assert.Equal("Real Name", site.Scalar("SELECT RealName FROM tordevik_Users WHERE UserId = @p0", userId))
        Assert.Equal(True, site.Scalar("SELECT IsLockedOut FROM tordevik_Users WHERE UserId = @p0", userId))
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
        ShellTests.SignIn(client, name, "User-Pass-1", Function(code) code)
        client.Get("admin/profile/editpwd.aspx")
        Dim wrong = client.PostBack("admin/profile/editpwd.aspx", New Dictionary(Of String, String) From {
            {"txtOldPwd", "Not-The-Pass"}, {"txtPassword", "New-Pass-2"}, {"txtRePassword", "New-Pass-2"}}, "btnOk")
        Assert.Contains("请填写正确的旧密码", wrong)
        client.PostBack("admin/profile/editpwd.aspx", New Dictionary(Of String, String) From {
            {"txtOldPwd", "User-Pass-1"}, {"txtPassword", "New-Pass-2"}, {"txtRePassword", "New-Pass-2"}}, "btnOk")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)

        Dim again As New SiteClient()
        ShellTests.SignIn(again, name, "New-Pass-2", Function(code) code)
        Assert.EndsWith("/admin/default.aspx", again.LastUrl)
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
        Dim folder = IO.Path.Combine(site.SiteDir, "..", "mail")
        Dim mail = IO.Directory.GetFiles(folder, "*.eml").Select(Function(f) IO.File.ReadAllText(f)).Single(Function(text) text.Contains("Subject: " & subject))
        Assert.Contains("To: " & name & "@example.com", mail)
        Assert.Contains("Mail body", mail)
    End Sub

End Class
