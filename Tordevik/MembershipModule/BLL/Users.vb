Namespace Tordevik.MembershipModule.BLL

    ''' <summary>The site's users, kept in tordevik_Users with salted password hashes.</summary>
    Partial Public Class Users

        Private Const MaxUserNameLength As Integer = 50
        Private Const MinPasswordLength As Integer = 6
        Private Const UserColumns As String = "UserId, UserName, Email, IsApproved, CreateDate, LastLoginDate, LastLoginIp"

        ''' <summary>Creates a user; <paramref name="status"/> tells why none was created (then Nothing is returned).</summary>
        Public Function CreateUser(ByVal userName As String, ByVal password As String, ByVal email As String, ByVal question As String, ByVal answer As String, ByVal isApproved As Boolean, ByVal ip As String, ByRef status As UserCreateUpdateStatus) As Entity.UserInfo
            If String.IsNullOrWhiteSpace(userName) OrElse userName.Length > MaxUserNameLength Then
                status = UserCreateUpdateStatus.InvalidUserName
                Return Nothing
            End If
            If password Is Nothing OrElse password.Length < MinPasswordLength Then
                status = UserCreateUpdateStatus.InvalidPassword
                Return Nothing
            End If
            If GetUserInfo(userName) IsNot Nothing Then
                status = UserCreateUpdateStatus.DuplicateUserName
                Return Nothing
            End If
            Dim salt As String = Common.StringHelper.GenRandomString(16)
            Dim userId As Object = New Data.Database().CustomSql(
                "INSERT INTO tordevik_Users (UserName, Password, PasswordSalt, Email, PasswordQuestion, PasswordAnswer, IsApproved, LastLoginIp) " &
                "VALUES (@UserName, @Password, @PasswordSalt, @Email, @PasswordQuestion, @PasswordAnswer, @IsApproved, @LastLoginIp); SELECT SCOPE_IDENTITY()") _
                .AddInputParameter("UserName", userName) _
                .AddInputParameter("Password", HashPassword(password, salt)) _
                .AddInputParameter("PasswordSalt", salt) _
                .AddInputParameter("Email", email) _
                .AddInputParameter("PasswordQuestion", question) _
                .AddInputParameter("PasswordAnswer", answer) _
                .AddInputParameter("IsApproved", isApproved) _
                .AddInputParameter("LastLoginIp", ip) _
                .ToScalar()
            status = UserCreateUpdateStatus.Created
            Return GetUserInfo(CInt(userId))
        End Function

        ''' <summary>True when the user exists, is approved and not locked out, and the password is the user's.</summary>
        Public Function ValidateUser(ByVal userName As String, ByVal password As String) As Boolean
            Dim table As DataTable = New Data.Database().CustomSql("SELECT Password, PasswordSalt, IsApproved, IsLockedOut FROM tordevik_Users WHERE UserName = @UserName") _
                .AddInputParameter("UserName", userName).ToDataTable()
            If table.Rows.Count = 0 Then Return False
            Dim row As DataRow = table.Rows(0)
            Return CBool(row("IsApproved")) AndAlso Not CBool(row("IsLockedOut")) AndAlso CStr(row("Password")) = HashPassword(password, CStr(row("PasswordSalt")))
        End Function

        Public Function GetUserInfo(ByVal userName As String) As Entity.UserInfo
            Return ReadUser(New Data.Database().CustomSql("SELECT " & UserColumns & " FROM tordevik_Users WHERE UserName = @UserName").AddInputParameter("UserName", userName))
        End Function

        Public Function GetUserInfo(ByVal userId As Integer) As Entity.UserInfo
            Return ReadUser(New Data.Database().CustomSql("SELECT " & UserColumns & " FROM tordevik_Users WHERE UserId = @UserId").AddInputParameter("UserId", userId))
        End Function

        Private Shared Function ReadUser(ByVal sql As Data.CustomSqlBuilder) As Entity.UserInfo
            Dim table As DataTable = sql.ToDataTable()
            If table.Rows.Count = 0 Then Return Nothing
            Dim row As DataRow = table.Rows(0)
            Return New Entity.UserInfo With {
                .UserId = CInt(row("UserId")),
                .UserName = CStr(row("UserName")),
                .Email = CStr(row("Email")),
                .IsApproved = CBool(row("IsApproved")),
                .CreateDate = CDate(row("CreateDate")),
                .LastLoginDate = CDate(row("LastLoginDate")),
                .LastLoginIp = CStr(row("LastLoginIp"))}
        End Function

        Private Shared Function HashPassword(ByVal password As String, ByVal salt As String) As String
            Using sha As Security.Cryptography.SHA256 = Security.Cryptography.SHA256.Create()
                Return Convert.ToBase64String(sha.ComputeHash(Encoding.UTF8.GetBytes(salt & password)))
            End Using
        End Function

    End Class

End Namespace
