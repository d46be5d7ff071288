Namespace Tordevik.MembershipModule.BLL

    ''' <summary>The admin's work on the users: the list, a user's whole record, its password, its removal.</summary>
    Partial Public Class Users

        ''' <summary>The users, newest first, whose user name (field 0), real name (1) or email (2) holds the key, and who hold the role when <paramref name="roleId"/> is not 0.</summary>
        Public Function GetUsers(ByVal searchField As Integer, ByVal key As String, ByVal roleId As Integer) As DataTable
            Dim column As String = {"UserName", "RealName", "Email"}(searchField)
            Return New Data.Database().CustomSql("SELECT UserId, UserName, Email, CreateDate, LastLoginDate FROM tordevik_Users WHERE " & column & " LIKE @Key " &
                "AND (@RoleId = 0 OR UserId IN (SELECT UserId FROM tordevik_UsersInRoles WHERE RoleId = @RoleId)) ORDER BY UserId DESC") _
                .AddInputParameter("Key", "%" & key & "%").AddInputParameter("RoleId", roleId).ToDataTable()
        End Function

        ''' <summary>Every column of the user's record, or Nothing.</summary>
        Public Function GetUserRow(ByVal userId As Integer) As DataRow
            Return DAL.FirstRow(New Data.Database().CustomSql("SELECT * FROM tordevik_Users WHERE UserId = @UserId").AddInputParameter("UserId", userId))
        End Function

        ''' <summary>Saves the given columns (name and value) of the user's record.</summary>
        Public Sub UpdateUser(ByVal userId As Integer, ByVal values As IDictionary(Of String, Object))
            Dim sql As Data.CustomSqlBuilder = New Data.Database().CustomSql("UPDATE tordevik_Users SET " &
                String.Join(", ", values.Keys.Select(Function(column) column & " = @" & column)) & " WHERE UserId = @UserId")
            For Each value In values
                sql.AddInputParameter(value.Key, value.Value)
            Next
            sql.AddInputParameter("UserId", userId).ExecuteNonQuery()
        End Sub

        ''' <summary>Gives the user a new password, stored in the format that the registration settings name.</summary>
        Public Sub SetPassword(ByVal userId As Integer, ByVal password As String)
            Dim salt As String = Common.StringHelper.GenRandomString(16)
            Dim format As String = NewPasswordFormat()
            UpdateUser(userId, New Dictionary(Of String, Object) From {{"Password", EncodePassword(password, salt, format)}, {"PasswordSalt", salt}, {"PasswordFormat", format}})
        End Sub

        ''' <summary>Removes the user and the user's places in the roles.</summary>
        Public Sub DeleteUser(ByVal userId As Integer)
            Dim db As New Data.Database()
            db.CustomSql("DELETE FROM tordevik_UsersInRoles WHERE UserId = @UserId").AddInputParameter("UserId", userId).ExecuteNonQuery()
            db.CustomSql("DELETE FROM tordevik_Users WHERE UserId = @UserId").AddInputParameter("UserId", userId).ExecuteNonQuery()
        End Sub

        ''' <summary>The column of a score type: 0 the score, 1 to 8 the extended scores.</summary>
        Private Shared Function ScoreColumn(ByVal scoreType As Integer) As String
            Return If(scoreType = 0, "Score", "ExtScore" & scoreType)
        End Function

        ''' <summary>Adds <paramref name="change"/> (less than 0 takes away) to the user's score of the type and logs the change.</summary>
        Public Sub ChangeScore(ByVal userId As Integer, ByVal scoreType As Integer, ByVal change As Integer, ByVal reason As String, ByVal isSystem As Boolean)
            Dim column As String = ScoreColumn(scoreType)
            Dim db As New Data.Database()
            db.CustomSql("UPDATE tordevik_Users SET " & column & " = " & column & " + @Change WHERE UserId = @UserId").AddInputParameter("Change", change).AddInputParameter("UserId", userId).ExecuteNonQuery()
            db.CustomSql("INSERT INTO tordevik_ScoreLogs (UserId, ScoreType, ScoreChanged, NewScore, Reason, IsSystem) " &
                "SELECT UserId, @ScoreType, @Change, " & column & ", @Reason, @IsSystem FROM tordevik_Users WHERE UserId = @UserId") _
                .AddInputParameter("ScoreType", scoreType).AddInputParameter("Change", change).AddInputParameter("Reason", reason) _
                .AddInputParameter("IsSystem", isSystem).AddInputParameter("UserId", userId).ExecuteNonQuery()
        End Sub

        ''' <summary>The changes of the user's scores, newest first.</summary>
        Public Function GetScoreLogs(ByVal userId As Integer) As DataTable
            Return New Data.Database().CustomSql("SELECT ScoreType, ScoreChanged, NewScore, ChangeDate, Reason, IsSystem FROM tordevik_ScoreLogs WHERE UserId = @UserId ORDER BY ScoreLogId DESC") _
                .AddInputParameter("UserId", userId).ToDataTable()
        End Function

    End Class

End Namespace
