Namespace register

    ''' <summary>
    ''' ~/register/register.aspx: shows the site's register template with the settings' agreement; registers a member from the form posted to it
    ''' (username, password, repassword, email; question and answer where the settings ask for them; code where the settings ask for it, the
    ''' code that admin/antibot.ashx last drew for this session, which serves one try only) while the settings keep registration open. An
    ''' e-mail that another member has is refused unless the settings allow repeats. Where the settings ask for activation by mail, the new
    ''' member waits for the link of the activation mail. The member fields that the settings tick (CheckBoxListAllowFields) are asked for and stored.
    ''' </summary>
    Partial Public Class register
        Inherits System.Web.UI.Page

        Private Sub register_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Dim askCode As Boolean = CBool(Setting("chkRequireCodeWhenRegister", "True"))
            Dim asking As Boolean = CBool(Setting("chkEnableAsking", "False"))
            Dim names(,) As String = Manage.Settings.registersetting.ProfileFields
            Dim allowed() As String = Setting("CheckBoxListAllowFields", "").Split(","c)
            Dim ticked As List(Of Integer) = Enumerable.Range(0, names.GetLength(0)).Where(Function(i) allowed.Contains(names(i, 1))).ToList()
            If Request.HttpMethod <> "POST" Then
                Dim fields As New Dictionary(Of String, String) From {{"CodeStyle", If(askCode, "", "display:none")}, {"AskingStyle", If(asking, "", "display:none")},
                    {"Agreement", HttpUtility.HtmlEncode(Setting("txtAgreement", ""))}, {"ProfileFields", String.Concat(ticked.Select(Function(i) names(i, 0) & "：" & If(names(i, 1) = "Sex",
                        "<select name=""Sex""><option value=""0"">男</option><option value=""1"">女</option><option value=""2"" selected=""selected"">保密</option></select>", "<input type=""text"" name=""" & names(i, 1) & """ />") & "<br />"))}}
                Response.Write(FrontTemplate.Text(Me, "register.tordevik", Function(name) If(fields.ContainsKey(name), fields(name), Nothing)))
                Return
            End If
            Dim code As String = TryCast(Session(Manage.antibot.SessionKey), String)
            Session.Remove(Manage.antibot.SessionKey)
            Dim email As String = Trim(Request.Form("email"))
            Dim status As MembershipModule.UserCreateUpdateStatus
            Dim mistake As String = PasswordMistake(Request.Form)
            If Setting("RadioButtonListAllowRegister", "1") = "0" Then
                Response.Write("网站已关闭注册")
            ElseIf askCode AndAlso (code Is Nothing OrElse Not String.Equals(Trim(Request.Form("code")), code, StringComparison.OrdinalIgnoreCase)) Then
                Response.Write("验证码不正确")
            ElseIf mistake IsNot Nothing Then
                Response.Write(mistake)
            ElseIf Not Text.RegularExpressions.Regex.IsMatch(email, "^[^@\s]+@[^@\s]+$") Then
                Response.Write("电子邮件不正确")
            ElseIf Not CBool(Setting("chkReEmail", "False")) AndAlso New MembershipModule.BLL.Users().EmailExists(email) Then
                Response.Write("电子邮件已被注册")
            ElseIf asking AndAlso (Trim(Request.Form("question")) = "" OrElse Trim(Request.Form("answer")) = "") Then
                Response.Write("请填写安全问题和答案")
            Else
                Dim activate As Boolean = CBool(Setting("chkActiveEmail", "False"))
                Dim user As MembershipModule.Entity.UserInfo = New MembershipModule.BLL.Users().CreateUser(Trim(Request.Form("username")), Request.Form("password"), email, If(asking, Trim(Request.Form("question")), ""), If(asking, Trim(Request.Form("answer")), ""), Not activate, Request.UserHostAddress, status)
                Select Case status
                    Case MembershipModule.UserCreateUpdateStatus.Created
                        If ticked.Count > 0 Then Call New MembershipModule.BLL.Users().UpdateUser(user.UserId, ticked.ToDictionary(Function(i) names(i, 1), Function(i) If(names(i, 1) = "Sex", CObj(CInt(Val(Request.Form("Sex")))), Trim(Request.Form(names(i, 1))))))
                        If activate Then RegisterMail.Send(user, "txtEmailTitle", "激活您的帐号", "txtEmailContent", "activeuser.aspx", Request)
                        Response.Redirect("register_success.aspx")
                    Case MembershipModule.UserCreateUpdateStatus.DuplicateUserName
                        Response.Write("用户名已被注册")
                    Case Else
                        Response.Write("用户名不正确")
                End Select
            End If
        End Sub

    End Class

End Namespace
