' Signs a user into the admin area. Validation runs before submit_Click: CustomValidator1 compares
' the typed code with the one antibot stored in session, then removes it. The click handler checks
' the credentials, logs the attempt through UserLogs whether it succeeds or fails, and on success
' signs the user in and redirects to default.aspx.
Namespace Manage

    ''' <summary>~/admin/login.aspx: signs a user in with user name, password and the code drawn by antibot.ashx.</summary>
    Public Class login
        Inherits Base

        Protected WithEvents loginForm As HtmlForm
        Protected WithEvents username As TextBox
        Protected WithEvents password As TextBox
        Protected WithEvents code As TextBox
        Protected WithEvents submit As ImageButton
        Protected WithEvents RequiredFieldValidator1 As RequiredFieldValidator
        Protected WithEvents RequiredFieldValidator2 As RequiredFieldValidator
        Protected WithEvents RequiredFieldValidator3 As RequiredFieldValidator
        Protected WithEvents CustomValidator1 As CustomValidator
        Protected WithEvents CustomValidator2 As CustomValidator

        ''' <summary>The code typed must be the one last drawn for this session, which serves one try only.</summary>
        Protected Sub CustomValidator1_ServerValidate(ByVal source As Object, ByVal args As ServerValidateEventArgs)
            ' The typed code is trimmed and compared ignoring case; when no code is in session the
            ' cast gives Nothing, which never matches.
            args.IsValid = String.Equals(args.Value.Trim(), TryCast(Session(antibot.SessionKey), String), StringComparison.OrdinalIgnoreCase)
            ' The code is removed after every try, so a wrong guess needs a newly drawn image.
            Session.Remove(antibot.SessionKey)
        End Sub

        Protected Sub submit_Click(ByVal sender As Object, ByVal e As ImageClickEventArgs)
            If Not IsValid Then Return
            Dim users As New Tordevik.MembershipModule.BLL.Users()
            If Not users.ValidateUser(username.Text, password.Text) Then
                ' Marking CustomValidator2 invalid shows its message; the log entry passes False
                ' where a successful sign-in passes True.
                CustomValidator2.IsValid = False
                Call New Tordevik.LogModule.BLL.UserLogs().Add(username.Text, "登录", "登录后台", "用户登录后台", True, False, Request.UserHostAddress)
                Return
            End If
            Dim user As Tordevik.MembershipModule.Entity.UserInfo = users.GetUserInfo(username.Text)
            users.SignIn(user, Request.UserHostAddress)
            Call New Tordevik.LogModule.BLL.UserLogs().Add(user.UserName, "登录", "登录后台", "用户登录后台", True, True, Request.UserHostAddress)
            Response.Redirect("default.aspx")
        End Sub

    End Class

End Namespace
