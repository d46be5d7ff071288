Imports System.Data.OleDb
Imports Tordevik.Web.Manage.Model

''' <summary>
''' ~/login.aspx: shows the site's login template; signs a member in from the form posted to it: username, password and,
''' where the registration settings ask for it, code, the code that admin/antibot.ashx last drew for this session (it
''' serves one try only); then the member area. The settings may close the front sign-in.
''' </summary>
Partial Public Class login
    Inherits System.Web.UI.Page

    Private Sub login_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim askCode As Boolean = CBool(register.RegisterMail.Setting("chkRequireCodeWhenLogin", "True"))
        If Request.HttpMethod <> "POST" Then
            Response.Write(FrontTemplate.Text(Me, "login.tordevik", Function(name) If(name = "CodeStyle", If(askCode, "", "display:none"), Nothing)))
            Return
        End If
        Dim code As String = TryCast(Session(Manage.antibot.SessionKey), String)
        Session.Remove(Manage.antibot.SessionKey)
        Dim users As New Tordevik.MembershipModule.BLL.Users()
        If register.RegisterMail.Setting("RadioButtonListAllowLogin", "1") = "0" Then
            Response.Write("网站已关闭登录")
        ElseIf askCode AndAlso (code Is Nothing OrElse Not String.Equals(Trim(Request.Form("code")), code, StringComparison.OrdinalIgnoreCase)) Then
            Response.Write("验证码不正确")
        ElseIf Not users.ValidateUser(Request.Form("username"), Request.Form("password")) Then
            Response.Write("用户名或密码不正确")
        Else
            users.SignIn(users.GetUserInfo(Request.Form("username")), Request.UserHostAddress)
            Response.Redirect("~/member/default.aspx")
        End If
    End Sub

End Class
