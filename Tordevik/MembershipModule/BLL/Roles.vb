Namespace Tordevik.MembershipModule.BLL

    ''' <summary>The roles of the site's users (tordevik_Roles, tordevik_UsersInRoles); role 1 is the system administrators'.</summary>
    Partial Public Class Roles

        ''' <summary>Puts the user in each role not yet held; True when the user then holds them all.</summary>
        Public Function AddRolesToUser(ByVal userId As Integer, ByVal roleIds() As Integer) As Boolean
            Dim db As New Data.Database()
            For Each roleId As Integer In roleIds
                db.CustomSql(
                    "INSERT INTO tordevik_UsersInRoles (UserId, RoleId) SELECT u.UserId, r.RoleId FROM tordevik_Users u, tordevik_Roles r " &
                    "WHERE u.UserId = @UserId AND r.RoleId = @RoleId AND NOT EXISTS (SELECT * FROM tordevik_UsersInRoles WHERE UserId = @UserId AND RoleId = @RoleId)") _
                    .AddInputParameter("UserId", userId).AddInputParameter("RoleId", roleId).ExecuteNonQuery()
            Next
            Dim held() As Integer = GetRoleIdsForUser(userId)
            Return roleIds.All(Function(id) held.Contains(id))
        End Function

        Public Function GetRoleIdsForUser(ByVal userId As Integer) As Integer()
            Dim table As DataTable = New Data.Database().CustomSql("SELECT RoleId FROM tordevik_UsersInRoles WHERE UserId = @UserId") _
                .AddInputParameter("UserId", userId).ToDataTable()
            Return table.Rows.Cast(Of DataRow)().Select(Function(row) CInt(row("RoleId"))).ToArray()
        End Function

    End Class

End Namespace
