''' <summary>
''' The admin's sign-in (admin/login.aspx with the code drawn by admin/antibot.ashx, read from the image)
''' and shell: the frame, the menu tree, the desktop's widgets, sign-out, and the rights check.
''' </summary>
<Collection("site")>
Public Class ShellTests

    ''' <summary>
    ''' The installed site shared through the "site" collection.
    ''' </summary>
    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    <Fact>
    Public Sub AdministratorSignsInWorksInTheFrameAndSignsOut()
        ' Counts successful manage-side sign-ins of one user, so the test can show that its own
        ' sign-in added exactly one row.
        Const SignIns = "SELECT COUNT(*) FROM tordevik_UserLogs WHERE UserName = @p0 AND IsManage = 1 AND Result = 1"
        Dim client As New SiteClient()
        Dim signedInBefore = CLng(site.Scalar(SignIns, site.AdminName))
        ' Types the code exactly as read from the image.
        SignIn(client, site.AdminName, site.AdminPassword, Function(code) code)
        Assert.EndsWith("/admin/default.aspx", client.LastUrl)
        Assert.Equal(signedInBefore + 1, site.Scalar(SignIns, site.AdminName))

        Assert.Contains(">" & site.AdminName & "</span>", client.Get("admin/top.aspx"))
        Dim tree = client.Get("admin/left.aspx")
        ' Takes the first page the menu tree opens through a go('...') link; the quotes appear
        ' HTML-encoded as &#39;.
        Dim entry = Regex.Match(tree, "javascript:go\(&#39;([^&]+)&#39;")
        Assert.True(entry.Success)
        ' Opening that page must land on it and must not answer with a server error.
        client.Get("admin/" & entry.Groups(1).Value)
        Assert.EndsWith("/admin/" & entry.Groups(1).Value, client.LastUrl)
        Assert.NotEqual(HttpStatusCode.InternalServerError, client.LastStatus)

        Dim desktop = client.Get("admin/desktop.aspx")
        ' The member-count cell must show the database's current user count after one or more
        ' &nbsp;.
        Assert.Matches("会员数\s*</td>\s*<td>\s*(&nbsp;)+" & site.Scalar("SELECT COUNT(*) FROM tordevik_Users").ToString() & "\s*</td>", desktop)
        Assert.Matches(">站内信 <a href=""/admin/Widget/config.aspx\?name=PrivateMessage"">", desktop)
        ' Counts the admin's received messages that are not drafts, not deleted by the recipient
        ' and unread; the widget's link must show this number.
        Dim unread = site.Scalar("SELECT COUNT(*) FROM tordevik_PrivateMessages WHERE Recipient = @p0 AND IsDraft = 0 AND RecipientDeleted = 0 AND IsRead = 0", site.AdminName)
        Assert.Matches("HyperLinkNotRead"" href=""PrivateMessage/messagelist.aspx"">" & unread.ToString() & "</a>", desktop)
        Assert.Contains("Tordevik CMS 1.0.0.0", desktop)

        client.Get("admin/logout.aspx")
        Assert.EndsWith("/admin/login.aspx", client.LastUrl)
        ' Once signed out, any admin page must send the session back to the login page.
        client.Get("admin/desktop.aspx")
        Assert.EndsWith("/admin/login.aspx", client.LastUrl)
    End Sub

    <Fact>
    Public Sub WrongCodeAndWrongPasswordAreRefused()
        Dim client As New SiteClient()
        ' Reversing the read code and appending "x" gives a string one character longer than any
        ' code, so it can never match. The next sign-in pairs the right code with a wrong
        ' password.
        Assert.Contains(">验证码不正确<", SignIn(client, site.AdminName, site.AdminPassword, Function(code) StrReverse(code) & "x"))
        Assert.Contains(">用户名或密码不正确<", SignIn(client, site.AdminName, "not-" & site.AdminPassword, Function(code) code))
        Assert.EndsWith("/admin/login.aspx", client.LastUrl)
    End Sub

    <Fact>
    Public Sub UserWithoutTheRightGetsTheMessagePage()
        Dim client As New SiteClient()
        ' The user belongs to no role, so signing in succeeds but every admin page answers with
        ' the no-rights message page.
        Dim name = CreateUserInNoRole("Editor-Pass-1")
        Dim html = SignIn(client, name, "Editor-Pass-1", Function(code) code)
        Assert.Contains("<h1>没有权限</h1>", html)
        For Each page In {"admin/left.aspx", "admin/Widget/config.aspx?name=PrivateMessage"}
            Assert.Contains("<h1>没有权限</h1>", client.Get(page))
            Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Next
    End Sub

    ''' <summary>A user in no role, added by the administrator on admin/Users/adduser.aspx.</summary>
    Friend Function CreateUserInNoRole(password As String) As String
        ' Eight hex characters from a new GUID keep user names apart between tests and runs.
        Dim name = "editor" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' Reuses the user-adding steps of UsersTests through an instance built on the same site.
        Call New UsersTests(site).AddUser(site.AdminClient(), name, password)
        Return name
    End Function

    ''' <summary>Signs in on admin/login.aspx with the code read from the drawn image, as <paramref name="typed"/> types it.</summary>
    Public Shared Function SignIn(client As SiteClient, name As String, password As String, typed As Func(Of String, String)) As String
        client.Get("admin/login.aspx")
        ' The login page is fetched first so PostBack finds that page's hidden fields. The code
        ' image is then read and passed through typed before posting.
        Dim code = typed(ReadCode(client.GetBytes("admin/antibot.ashx")))
        Return client.PostBack("admin/login.aspx", New Dictionary(Of String, String) From {{"username", name}, {"password", password}, {"code", code}}, "submit")
    End Function

    ''' <summary>Reads the code as a person would: each character is the one that, drawn in the code's font at
    ''' its place, looks most like the image there.</summary>
    Friend Shared Function ReadCode(png As Byte()) As String
        Const Candidates = "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789"
        Using image As New Drawing.Bitmap(New IO.MemoryStream(png)), font As New Drawing.Font(Manage.antibot.FontName, Manage.antibot.FontSize, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Pixel)
            ' For each of CodeLength positions (Left, then Step apart), picks the candidate with
            ' the smallest Difference. On a tie the earlier candidate wins, since OrderBy is
            ' stable and First takes the first.
            Return String.Concat(Enumerable.Range(0, Manage.antibot.CodeLength).Select(Function(i) Candidates.OrderBy(Function(c) Difference(image, font, c, Manage.antibot.Left + i * Manage.antibot.Step)).First()))
        End Using
    End Function

    Private Shared Function Difference(image As Drawing.Bitmap, font As Drawing.Font, c As Char, x As Integer) As Integer
        ' The glyph is drawn alone in black on white, at the same Top, on a bitmap of the image's
        ' size so pixel coordinates line up.
        Using glyph As New Drawing.Bitmap(image.Width, image.Height), g = Drawing.Graphics.FromImage(glyph)
            g.Clear(Drawing.Color.White)
            g.DrawString(c, font, Drawing.Brushes.Black, x, Manage.antibot.Top)
            Dim sum = 0
            ' Only the strip from x to x + Step - 1 is compared, cut at the image's right edge.
            ' For example, with Left 5 and Step 20, position 2 covers columns 45 to 64.
            For px = x To Math.Min(x + Manage.antibot.Step, image.Width) - 1
                For py = 0 To image.Height - 1
                    sum += Math.Abs(CInt(image.GetPixel(px, py).G) - glyph.GetPixel(px, py).G)
                Next
            Next
            Return sum
        End Using
    End Function

End Class
