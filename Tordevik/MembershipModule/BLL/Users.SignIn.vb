Namespace Tordevik.MembershipModule.BLL

    ''' <summary>The sign-in of the session's user, and the count of users.</summary>
    Partial Public Class Users

        Private Const SignedInKey As String = "Tordevik.SignedInUserId"

        ''' <summary>Signs the user in for this session and records the sign-in as the user's last login.</summary>
        Public Sub SignIn(ByVal user As Entity.UserInfo, ByVal ip As String)
            Call New Data.Database().CustomSql("UPDATE tordevik_Users SET LastLoginDate = GETDATE(), LastLoginIp = @LastLoginIp WHERE UserId = @UserId") _
                .AddInputParameter("LastLoginIp", ip).AddInputParameter("UserId", user.UserId).ExecuteNonQuery()
            HttpContext.Current.Session(SignedInKey) = user.UserId
        End Sub

        ''' <summary>The user signed in for this session, or Nothing.</summary>
        Public Function GetCurrentUser() As Entity.UserInfo
            Dim userId As Object = HttpContext.Current.Session(SignedInKey)
            Return If(userId Is Nothing, Nothing, GetUserInfo(CInt(userId)))
        End Function

        ''' <summary>The number of users, or of the users in the role when <paramref name="roleId"/> is not 0.</summary>
        Public Function Count(ByVal roleId As Integer) As Integer
            Return CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_Users WHERE @RoleId = 0 OR UserId IN (SELECT UserId FROM tordevik_UsersInRoles WHERE RoleId = @RoleId)") _
                .AddInputParameter("RoleId", roleId).ToScalar())
        End Function

    End Class

End Namespace
