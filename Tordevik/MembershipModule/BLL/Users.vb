' Creates, looks up and authenticates the site's users in the table tordevik_Users, building each
' statement with named parameters on a new Data.Database(). CreateUser checks the name and
' password and refuses a taken name through GetUserInfo. It then picks the storage format with
' NewPasswordFormat, stores the password as EncodePassword gives it with a new random salt, and
' reads the new row back. ValidateUser takes the format from the user's row, not from the current
' settings, and on each call past the approval check it rewrites the failed-attempt count, its
' window start and the lockout flag. Both GetUserInfo overloads share ReadUser, which maps the
' columns named in UserColumns.
Namespace Tordevik.MembershipModule.BLL

    ''' <summary>The site's users, kept in tordevik_Users with their passwords in the format (PasswordFormat) that the registration settings named.</summary>
    Partial Public Class Users

        ''' <summary>
        ''' The longest name CreateUser accepts; a name of 51 characters gives InvalidUserName.
        ''' </summary>
        Private Const MaxUserNameLength As Integer = 50
        ''' <summary>
        ''' Counted in characters, and the only rule on passwords here: "abc12" (5 characters) gives
        ''' InvalidPassword, while "abc123" (6) passes.
        ''' </summary>
        Public Const MinPasswordLength As Integer = 6
        ''' <summary>
        ''' Every column that ReadUser reads must be listed here, because DataRow's indexer throws
        ''' for a column the query did not return.
        ''' </summary>
        Private Const UserColumns As String = "UserId, UserName, Email, IsApproved, CreateDate, LastLoginDate, LastLoginIp"

        ''' <summary>Creates a user with each score type's start points; <paramref name="status"/> tells why none was created (then Nothing is returned).</summary>
        Public Function CreateUser(ByVal userName As String, ByVal password As String, ByVal email As String, ByVal question As String, ByVal answer As String, ByVal isApproved As Boolean, ByVal ip As String, ByRef status As UserCreateUpdateStatus) As Entity.UserInfo
            ' The checks run name, then password, then duplicate, so a request with several faults
            ' reports the first one; a name of only spaces counts as empty.
            If String.IsNullOrWhiteSpace(userName) OrElse userName.Length > MaxUserNameLength Then
                status = UserCreateUpdateStatus.InvalidUserName
                Return Nothing
            End If
            If password Is Nothing OrElse password.Length < MinPasswordLength Then
                status = UserCreateUpdateStatus.InvalidPassword
                Return Nothing
            End If
            ' Whether two names are the same follows the database's comparison in GetUserInfo's
            ' UserName = @UserName.
            If GetUserInfo(userName) IsNot Nothing Then
                status = UserCreateUpdateStatus.DuplicateUserName
                Return Nothing
            End If
            ' The salt is kept in its own column and put before the password only by the hash
            ' formats; 明文 and 加密 store it without using it.
            Dim salt As String = Common.StringHelper.GenRandomString(16)
            ' The format is written into the row, so a later change of the registration settings
            ' leaves existing users readable: ValidateUser decodes with the row's own format.
            Dim format As String = NewPasswordFormat()
            ' The insert and SELECT SCOPE_IDENTITY() run as one batch, so the scalar is the new
            ' row's UserId.
            Dim userId As Object = New Data.Database().CustomSql(
                "INSERT INTO tordevik_Users (UserName, Password, PasswordSalt, PasswordFormat, Email, PasswordQuestion, PasswordAnswer, IsApproved, LastLoginIp) " &
                "VALUES (@UserName, @Password, @PasswordSalt, @PasswordFormat, @Email, @PasswordQuestion, @PasswordAnswer, @IsApproved, @LastLoginIp); SELECT SCOPE_IDENTITY()") _
                .AddInputParameter("UserName", userName) _
                .AddInputParameter("Password", EncodePassword(password, salt, format)) _
                .AddInputParameter("PasswordSalt", salt) _
                .AddInputParameter("PasswordFormat", format) _
                .AddInputParameter("Email", email) _
                .AddInputParameter("PasswordQuestion", question) _
                .AddInputParameter("PasswordAnswer", answer) _
                .AddInputParameter("IsApproved", isApproved) _
                .AddInputParameter("LastLoginIp", ip) _
                .ToScalar()
            status = UserCreateUpdateStatus.Created
            AddScores(CInt(userId), "txtStart", "初始积分")
            ' The row is read back instead of being built from the arguments, so CreateDate and
            ' the columns not inserted hold what the database stored.
            Return GetUserInfo(CInt(userId))
        End Function

        ''' <summary>
        ''' True when the user exists, is approved and not locked out, and the password is the user's. The registration settings'
        ''' number of wrong passwords (txtMaxFailedPasswordCount, 0 for none) within their minutes (txtFailedCountMinutes) locks the user out,
        ''' and the count starts again from there.
        ''' </summary>
        Public Function ValidateUser(ByVal userName As String, ByVal password As String) As Boolean
            Dim table As DataTable = New Data.Database().CustomSql("SELECT UserId, Password, PasswordSalt, PasswordFormat, IsApproved, IsLockedOut, FailedPasswordAttemptCount, FailedPasswordAttemptWindowStart FROM tordevik_Users WHERE UserName = @UserName") _
                .AddInputParameter("UserName", userName).ToDataTable()
            ' An unknown name returns False without touching any counter.
            If table.Rows.Count = 0 Then Return False
            Dim row As DataRow = table.Rows(0)
            ' Unapproved or locked-out users fail before the password is compared, and their
            ' counters stay as they are; nothing in this method clears IsLockedOut.
            If Not CBool(row("IsApproved")) OrElse CBool(row("IsLockedOut")) Then Return False
            ' 加密 passwords are decrypted and compared as text. The other formats encode the
            ' attempt with the row's salt and format and compare that with the stored value, which
            ' matches because the same salt and format give the same encoding.
            Dim valid As Boolean = If(CStr(row("PasswordFormat")) = "加密", DecryptPassword(CStr(row("Password"))) = password, CStr(row("Password")) = EncodePassword(password, CStr(row("PasswordSalt")), CStr(row("PasswordFormat"))))
            Dim settings As New Config.Settings()
            Dim windowStart As Date = CDate(row("FailedPasswordAttemptWindowStart"))
            ' A right password gives 0. A wrong one starts a new count of 1 when the count is 0 or
            ' the window has passed; otherwise it adds 1. With 30 minutes, a count of 3 and a
            ' window begun 10 minutes ago give 4, and one begun 40 minutes ago gives 1. A setting
            ' that Val cannot read counts as 0 minutes, so every wrong attempt restarts at 1.
            Dim failed As Integer = If(valid, 0, If(CInt(row("FailedPasswordAttemptCount")) = 0 OrElse windowStart.AddMinutes(Val(settings.GetValue("registersetting.txtFailedCountMinutes", "30"))) < Date.Now, 1, CInt(row("FailedPasswordAttemptCount")) + 1))
            ' 0 turns lockout off. Val reads the leading number of the setting, so "5 times" gives
            ' 5.
            Dim maxFailed As Integer = CInt(Val(settings.GetValue("registersetting.txtMaxFailedPasswordCount", "5")))
            ' With 5, the fifth wrong password inside one window locks the user.
            Dim lockedOut As Boolean = maxFailed > 0 AndAlso failed >= maxFailed
            ' Written on every call that gets this far, so a right password resets the count to 0.
            ' A lockout stores the count as 0, so counting starts afresh once the flag is cleared.
            ' The window start moves to now only on a count of 1, which keeps the start of a
            ' running window.
            Call New Data.Database().CustomSql("UPDATE tordevik_Users SET FailedPasswordAttemptCount = @Failed, FailedPasswordAttemptWindowStart = @WindowStart, IsLockedOut = @IsLockedOut WHERE UserId = @UserId") _
                .AddInputParameter("Failed", If(lockedOut, 0, failed)).AddInputParameter("WindowStart", If(failed = 1, Date.Now, windowStart)) _
                .AddInputParameter("IsLockedOut", lockedOut).AddInputParameter("UserId", row("UserId")).ExecuteNonQuery()
            ' The attempt that causes a lockout still returns False. A right password never causes
            ' one, since it sets failed to 0.
            Return valid
        End Function

        ''' <summary>True when a user has the e-mail.</summary>
        Public Function EmailExists(ByVal email As String) As Boolean
            ' True for one or more rows with that address, with text compared as the database
            ' compares it.
            Return CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_Users WHERE Email = @Email").AddInputParameter("Email", email).ToScalar()) > 0
        End Function

        ''' <summary>
        ''' Nothing when no row has the name; CreateUser's duplicate check relies on that.
        ''' </summary>
        Public Function GetUserInfo(ByVal userName As String) As Entity.UserInfo
            Return ReadUser(New Data.Database().CustomSql("SELECT " & UserColumns & " FROM tordevik_Users WHERE UserName = @UserName").AddInputParameter("UserName", userName))
        End Function

        ''' <summary>
        ''' Nothing when the id has no row; GetCurrentUser calls this overload with the id kept in
        ''' the session.
        ''' </summary>
        Public Function GetUserInfo(ByVal userId As Integer) As Entity.UserInfo
            Return ReadUser(New Data.Database().CustomSql("SELECT " & UserColumns & " FROM tordevik_Users WHERE UserId = @UserId").AddInputParameter("UserId", userId))
        End Function

        Private Shared Function ReadUser(ByVal sql As Data.CustomSqlBuilder) As Entity.UserInfo
            Dim table As DataTable = sql.ToDataTable()
            ' Only the first row is mapped, and a lookup with no match gives Nothing rather than
            ' an exception.
            If table.Rows.Count = 0 Then Return Nothing
            Dim row As DataRow = table.Rows(0)
            ' Each mapped column must hold a value, because CInt, CStr, CBool and CDate throw
            ' InvalidCastException on DBNull.
            Return New Entity.UserInfo With {
                .UserId = CInt(row("UserId")),
                .UserName = CStr(row("UserName")),
                .Email = CStr(row("Email")),
                .IsApproved = CBool(row("IsApproved")),
                .CreateDate = CDate(row("CreateDate")),
                .LastLoginDate = CDate(row("LastLoginDate")),
                .LastLoginIp = CStr(row("LastLoginIp"))}
        End Function

        ''' <summary>The format that new passwords are stored in: the registration settings' 明文 or 加密 (drpPasswordType), or for 哈希 the hash (drpPasswordFormat).</summary>
        Private Shared Function NewPasswordFormat() As String
            Dim settings As New Config.Settings()
            ' With the settings unset this gives 哈希, so the result is the value of
            ' drpPasswordFormat, or SHA1加密 when that is unset too.
            Dim type As String = settings.GetValue("registersetting.drpPasswordType", "哈希")
            Return If(type = "哈希", settings.GetValue("registersetting.drpPasswordFormat", "SHA1加密"), type)
        End Function

        ''' <summary>The password as stored in the format: as it is (明文), encrypted with the site's machine key (加密), or the hex hash of salt and password (SHA1加密, MD532位加密).</summary>
        Private Shared Function EncodePassword(ByVal password As String, ByVal salt As String, ByVal format As String) As String
            ' Formats are matched exactly; any value other than 明文, 加密 and MD532位加密 is hashed with
            ' SHA1.
            Select Case format
                Case "明文"
                    Return password
                Case "加密"
                    ' Unprotect in DecryptPassword must pass the same purpose, "Password". Base64
                    ' turns the protected bytes into text for the column.
                    Return Convert.ToBase64String(Global.System.Web.Security.MachineKey.Protect(Encoding.UTF8.GetBytes(password), "Password"))
            End Select
            ' CType gives the two branches of If the common type HashAlgorithm, which Using then
            ' disposes.
            Using hash As Security.Cryptography.HashAlgorithm = If(format = "MD532位加密", CType(Security.Cryptography.MD5.Create(), Security.Cryptography.HashAlgorithm), Security.Cryptography.SHA1.Create())
                ' BitConverter gives upper-case pairs such as "3F-A0"; with the dashes removed,
                ' SHA1 yields 40 hex characters and MD5 yields 32.
                Return BitConverter.ToString(hash.ComputeHash(Encoding.UTF8.GetBytes(salt & password))).Replace("-", "")
            End Using
        End Function

        ''' <summary>The password stored in the format 加密, or Nothing when the machine key no longer opens it.</summary>
        Private Shared Function DecryptPassword(ByVal stored As String) As String
            Try
                Return Encoding.UTF8.GetString(Global.System.Web.Security.MachineKey.Unprotect(Convert.FromBase64String(stored), "Password"))
            Catch ex As Security.Cryptography.CryptographicException
                ' A machine key that cannot open the value raises CryptographicException, which is
                ' turned into Nothing here.
                Return Nothing
            End Try
        End Function

    End Class

End Namespace
