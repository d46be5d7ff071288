''' <summary>
''' Registration on the front site (the form of register/register.aspx with the code drawn by admin/antibot.ashx), the
''' activation mail's link, and a forgotten password's reset mail and page. The mail is read from the folder
''' where the SMTP stand-in writes it.
''' </summary>
<Collection("site")>
Public Class RegisterTests

    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    Friend Shared Function Register(client As SiteClient, name As String, password As String, repassword As String, typed As Func(Of String, String)) As String
        Dim form = client.Get("register/register.aspx")
        ' The code image's path is the first img src on the form, relative to register/. Its bytes
        ' go through ShellTests.ReadCode. The typed function lets a caller post the code as read
        ' or altered.
        Dim code = typed(ShellTests.ReadCode(client.GetBytes("register/" & Regex.Match(form, "<img src=""([^""]+)""").Groups(1).Value)))
        Return client.PostBack("register/register.aspx", New Dictionary(Of String, String) From {
            {"username", name}, {"password", password}, {"repassword", repassword}, {"email", name & "@example.com"}, {"code", code}})
    End Function

    ''' <summary>Saves the registration settings as the administrator does, with registration open or closed and activation by mail or none.</summary>
    Private Sub SaveSettings(open As Boolean, activate As Boolean)
        ' Passing Nothing for the box removes it from the post, which clears activation by mail.
        SaveSettings(New Dictionary(Of String, String) From {{"RadioButtonListAllowRegister", If(open, "1", "0")}, {"chkActiveEmail", If(activate, "on", Nothing)}})
    End Sub

    ''' <summary>Saves the registration settings as the administrator does, the given fields (by their short names) changed; Nothing clears a check box.</summary>
    Friend Sub SaveSettings(changes As Dictionary(Of String, String))
        Const Path = "admin/Settings/registersetting.aspx"
        Dim admin = site.AdminClient()
        Dim html = admin.Get(Path)
        ' All current values are posted back, so settings that are not named keep their saved
        ' values.
        Dim form = Fields(html)
        For Each change In changes
            ' The key is matched as a regex against a name ending in "$" plus the key. For
            ' example, chkActiveEmail finds "ctl00$x$chkActiveEmail". Keys such as
            ' "CheckBoxListAllowFields\$0" carry their own escaped "$" to reach one item of a
            ' list.
            Dim name = Regex.Match(html, "name=""([^""]*\$" & change.Key & ")""").Groups(1).Value
            ' A browser omits an unchecked box, so removing the field clears the box.
            If change.Value Is Nothing Then form.Remove(name) Else form(name) = change.Value
        Next
        admin.PostBack(Path, form, "btnSave")
        ' Landing on the message dialog shows that the save was accepted.
        Assert.Contains("/admin/Dialog/message.aspx", admin.LastUrl)
    End Sub

    ''' <summary>The link to <paramref name="page"/> in the last mail sent to <paramref name="email"/>, its body decoded.</summary>
    Friend Function MailedLink(email As String, page As String) As String
        ' Mail is read from the "mail" folder beside the site folder and ordered by write time.
        ' Last picks the newest mail addressed to the email, and it throws if there is none.
        Dim mail = IO.Directory.GetFiles(IO.Path.Combine(site.SiteDir, "..", "mail"), "*.eml").OrderBy(Function(f) IO.File.GetLastWriteTimeUtc(f)) _
            .Select(Function(f) IO.File.ReadAllText(f)).Last(Function(text) text.Contains("To: " & email))
        ' Splitting at the first blank line, with at most 2 parts, separates the headers from the
        ' body.
        Dim parts = mail.Split({vbCrLf & vbCrLf}, 2, StringSplitOptions.None)
        Dim body = If(parts(0).Contains("Content-Transfer-Encoding: base64"), Encoding.UTF8.GetString(Convert.FromBase64String(parts(1))), parts(1))
        ' The link is returned relative to the site, as client.Get expects.
        Return Regex.Match(body, "register/" & page & "\?username=\w+&code=\w+").Value
    End Function

    <Fact>
    Public Sub MemberRegistersAndActivatesThroughTheMailedLink()
        ' Try/Finally puts registration back to open without activation, because tests in this
        ' collection share the site.
        SaveSettings(True, True)
        Try
            Dim name = "member" & Guid.NewGuid().ToString("N").Substring(0, 8)
            Dim client As New SiteClient()
            Register(client, name, "Member-Pass-1", "Member-Pass-1", Function(code) code)
            Assert.EndsWith("/register/register_success.aspx", client.LastUrl)
            Assert.Equal(False, site.Scalar("SELECT IsApproved FROM tordevik_Users WHERE UserName = @p0", name))

            ' Before activation, sign-in gives the same message as wrong credentials.
            Assert.Contains("用户名或密码不正确", MemberTests.SignIn(client, name, "Member-Pass-1", Function(code) code))
            Dim link = MailedLink(name & "@example.com", "activeuser.aspx")
            ' Appending "0" alters the code, so the link is refused.
            Assert.Contains("激活链接无效", client.Get(link & "0"))
            client.Get(link)
            Assert.EndsWith("/register/activeuser_success.aspx", client.LastUrl)
            Assert.Equal(True, site.Scalar("SELECT IsApproved FROM tordevik_Users WHERE UserName = @p0", name))
            MemberTests.SignIn(client, name, "Member-Pass-1", Function(code) code)
            Assert.EndsWith("/member/default.aspx", client.LastUrl)
        Finally
            SaveSettings(True, False)
        End Try
    End Sub

    <Fact>
    Public Sub ClosedRegistrationIsRefusedAndWithoutActivationTheMemberSignsInAtOnce()
        Dim name = "member" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim client As New SiteClient()
        SaveSettings(False, False)
        Try
            Assert.Contains("网站已关闭注册", Register(client, name, "Member-Pass-1", "Member-Pass-1", Function(code) code))
        Finally
            ' Registration is reopened before the second attempt, and the refused attempt stored
            ' nothing, so the same name can register.
            SaveSettings(True, False)
        End Try
        Register(client, name, "Member-Pass-1", "Member-Pass-1", Function(code) code)
        Assert.EndsWith("/register/register_success.aspx", client.LastUrl)
        ' Activation is off, so the member signs in right after registering.
        MemberTests.SignIn(client, name, "Member-Pass-1", Function(code) code)
        Assert.EndsWith("/member/default.aspx", client.LastUrl)
    End Sub

    <Fact>
    Public Sub RegisterRefusesAWrongCodeUnequalPasswordsAShortPasswordAndATakenName()
        Dim client As New SiteClient()
        Dim name = "member" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' Reversing the code and adding "x" makes it one character longer, so it can never equal
        ' the drawn code.
        Assert.Contains("验证码不正确", Register(client, name, "Member-Pass-1", "Member-Pass-1", Function(code) StrReverse(code) & "x"))
        Assert.Contains("两次输入的密码不一致", Register(client, name, "Member-Pass-1", "Member-Pass-2", Function(code) code))
        Assert.Contains("密码至少要", Register(client, name, "Pass1", "Pass1", Function(code) code))
        Assert.Contains("用户名已被注册", Register(client, site.AdminName, "Member-Pass-1", "Member-Pass-1", Function(code) code))
        ' None of the attempts stored the new name. The taken-name attempt used the admin's name
        ' instead.
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_Users WHERE UserName = @p0", name))
    End Sub

    <Fact>
    Public Sub ForgottenPasswordIsResetThroughTheMailedLinkOnce()
        Dim name = "member" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim client As New SiteClient()
        Register(client, name, "Member-Pass-1", "Member-Pass-1", Function(code) code)
        Assert.Contains("<form method=""post"" action=""forgetpassword.aspx"">", client.Get("register/forgetpassword.aspx"))
        Dim fields = New Dictionary(Of String, String) From {{"username", name}, {"email", "other@example.com"}}
        ' A name matched with another member's email is refused.
        Assert.Contains("用户名或电子邮件不正确", client.PostBack("register/forgetpassword.aspx", fields))
        fields("email") = name & "@example.com"
        Assert.Contains("重设密码的链接已发到您的电子邮箱", client.PostBack("register/forgetpassword.aspx", fields))
        Assert.EndsWith("/register/forgetpassword_mailsended.aspx", client.LastUrl)

        Dim link = MailedLink(name & "@example.com", "resetpassword.aspx")
        Dim before = site.Scalar("SELECT Password FROM tordevik_Users WHERE UserName = @p0", name)
        client.Get(link)
        Assert.Contains("两次输入的密码不一致", client.PostBack(link, New Dictionary(Of String, String) From {{"password", "Member-Pass-2"}, {"repassword", "Member-Pass-3"}}))
        ' A refused reset leaves the stored password unchanged.
        Assert.Equal(before, site.Scalar("SELECT Password FROM tordevik_Users WHERE UserName = @p0", name))
        Assert.Contains("密码已重设", client.PostBack(link, New Dictionary(Of String, String) From {{"password", "Member-Pass-2"}, {"repassword", "Member-Pass-2"}}))
        Assert.NotEqual(before, site.Scalar("SELECT Password FROM tordevik_Users WHERE UserName = @p0", name))
        ' After a successful reset, the same link is refused, so each link works once.
        Assert.Contains("重设密码的链接无效", client.Get(link))
    End Sub

    <Fact>
    Public Sub SettingsDropTheCodeAskTheSafetyQuestionShowTheAgreementAndRefuseARepeatedEmail()
        Dim agreement = "Agreement " & Guid.NewGuid().ToString("N")
        Dim name = "member" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim client As New SiteClient()
        ' The code is turned off, the safety question turned on, and the agreement is given markup
        ' to test that it is HTML-encoded.
        SaveSettings(New Dictionary(Of String, String) From {{"chkRequireCodeWhenRegister", Nothing}, {"chkEnableAsking", "on"}, {"txtAgreement", agreement & " <b>"}})
        Try
            Dim form = client.Get("register/register.aspx")
            Assert.Contains(agreement & " &lt;b&gt;", form)
            Assert.Contains("<span style=""display:none"">验证码", form)
            Assert.Contains("<span style="""">安全问题", form)
            ' An answer of only a space counts as missing.
            Dim fields = New Dictionary(Of String, String) From {{"username", name}, {"password", "Member-Pass-1"}, {"repassword", "Member-Pass-1"}, {"email", name & "@example.com"}, {"question", "Pet?"}, {"answer", " "}}
            Assert.Contains("请填写安全问题和答案", client.PostBack("register/register.aspx", fields))
            fields("answer") = "Cat"
            client.PostBack("register/register.aspx", fields)
            Assert.EndsWith("/register/register_success.aspx", client.LastUrl)
            Assert.Equal("Pet?|Cat", site.Scalar("SELECT PasswordQuestion || '|' || PasswordAnswer FROM tordevik_Users WHERE UserName = @p0", name))
            ' A second name with the same email is refused until chkReEmail is ticked.
            fields("username") = name & "b"
            Assert.Contains("电子邮件已被注册", client.PostBack("register/register.aspx", fields))
            SaveSettings(New Dictionary(Of String, String) From {{"chkReEmail", "on"}})
            client.PostBack("register/register.aspx", fields)
            Assert.EndsWith("/register/register_success.aspx", client.LastUrl)
        Finally
            ' The code, question, repeated-email and agreement settings are put back whether or
            ' not the asserts passed.
            SaveSettings(New Dictionary(Of String, String) From {{"chkRequireCodeWhenRegister", "on"}, {"chkEnableAsking", Nothing}, {"chkReEmail", Nothing}, {"txtAgreement", ""}})
        End Try
        ' Two members now share the email.
        Assert.Equal(2L, site.Scalar("SELECT COUNT(*) FROM tordevik_Users WHERE Email = @p0", name & "@example.com"))
        Assert.Contains("<span style="""">验证码", client.Get("register/register.aspx"))
    End Sub

    <Fact>
    Public Sub TickedMemberFieldsAreAskedAndStoredAndNoOthers()
        Dim name = "member" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim client As New SiteClient()
        ' 真实姓名 (0) and 性别 (2) alone of the ten member fields ticked, each posting its value.
        Dim ticks = Enumerable.Range(0, 10).ToDictionary(Function(i) "CheckBoxListAllowFields\$" & i, Function(i) {"RealName", Nothing, "Sex"}.ElementAtOrDefault(i))
        ' With the code turned off, the postback below needs no code field.
        ticks("chkRequireCodeWhenRegister") = Nothing
        SaveSettings(ticks)
        Try
            Dim form = client.Get("register/register.aspx")
            Assert.Contains("真实姓名：<input type=""text"" name=""RealName"" />", form)
            Assert.Contains("性别：<select name=""Sex"">", form)
            Assert.DoesNotContain("name=""Mobile""", form)
            ' Mobile is posted although the form does not offer it, to check it is not stored.
            client.PostBack("register/register.aspx", New Dictionary(Of String, String) From {{"username", name}, {"password", "Member-Pass-1"}, {"repassword", "Member-Pass-1"},
                {"email", name & "@example.com"}, {"RealName", "Ann Lee"}, {"Sex", "1"}, {"Mobile", "13800000000"}})
            Assert.EndsWith("/register/register_success.aspx", client.LastUrl)
        Finally
            SaveSettings(New Dictionary(Of String, String) From {{"chkRequireCodeWhenRegister", "on"}, {"CheckBoxListAllowFields\$0", Nothing}, {"CheckBoxListAllowFields\$2", Nothing}})
        End Try
        ' In SQLite, || with NULL gives NULL. The expected string therefore proves Mobile was
        ' stored as an empty text, not as NULL.
        Assert.Equal("Ann Lee|1|", site.Scalar("SELECT RealName || '|' || Sex || '|' || Mobile FROM tordevik_Users WHERE UserName = @p0", name))
        Assert.Contains("Ann Lee", site.AdminClient().Get("admin/Users/viewuser.aspx?userId=" & site.Scalar("SELECT UserId FROM tordevik_Users WHERE UserName = @p0", name).ToString()))
    End Sub

    <Fact>
    Public Sub NewPasswordsAreStoredInTheFormatAndHashOfTheSettings()
        Dim users As New ShellTests(site)
        Dim names As New List(Of String)
        Try
            ' Each (type, format) pair is saved before one user is created. The stored values
            ' below come out as plain text, 32 hex digits (the width of MD5), text not holding the
            ' password, and, after the restore, 40 hex digits (the width of SHA-1).
            For Each choice In {({"明文", "SHA1加密"}), ({"哈希", "MD532位加密"}), ({"加密", "SHA1加密"})}
                SaveSettings(New Dictionary(Of String, String) From {{"drpPasswordType", choice(0)}, {"drpPasswordFormat", choice(1)}})
                names.Add(users.CreateUserInNoRole("Member-Pass-1"))
            Next
        Finally
            SaveSettings(New Dictionary(Of String, String) From {{"drpPasswordType", "哈希"}, {"drpPasswordFormat", "SHA1加密"}})
        End Try
        ' The fourth user is created under the restored default settings.
        names.Add(users.CreateUserInNoRole("Member-Pass-1"))
        Dim stored = names.Select(Function(name) CStr(site.Scalar("SELECT Password FROM tordevik_Users WHERE UserName = @p0", name))).ToList()
        Assert.Equal("Member-Pass-1", stored(0))
        Assert.Matches("^[0-9A-F]{32}$", stored(1))
        Assert.DoesNotContain("Member-Pass-1", stored(2))
        Assert.Matches("^[0-9A-F]{40}$", stored(3))
        ' Whatever form each password was stored in, the wrong password is refused and the right
        ' one signs in.
        For Each name In names
            Dim client As New SiteClient()
            Assert.Contains("用户名或密码不正确", MemberTests.SignIn(client, name, "Member-Pass-2", Function(code) code))
            MemberTests.SignIn(client, name, "Member-Pass-1", Function(code) code)
            Assert.EndsWith("/member/default.aspx", client.LastUrl)
        Next
    End Sub

End Class
