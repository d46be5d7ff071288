Namespace Tordevik.MembershipModule.BLL

    ''' <summary>The roles that the admin gives a user.</summary>
    Partial Public Class Roles

        ''' <summary>The back-end roles (admin roles) or the front-end ones: RoleId, RoleName.</summary>
        Public Function GetRolesOfKind(ByVal isAdminRole As Boolean) As DataTable
            Return New Data.Database().CustomSql("SELECT RoleId, RoleName FROM tordevik_Roles WHERE IsAdminRole = @IsAdminRole ORDER BY RoleId") _
                .AddInputParameter("IsAdminRole", isAdminRole).ToDataTable()
        End Function

        ''' <summary>The names of the roles that the user holds.</summary>
        Public Function GetRoleNamesForUser(ByVal userId As Integer) As String()
            Dim table As DataTable = New Data.Database().CustomSql("SELECT r.RoleName FROM tordevik_Roles r INNER JOIN tordevik_UsersInRoles u ON u.RoleId = r.RoleId WHERE u.UserId = @UserId ORDER BY r.RoleId") _
                .AddInputParameter("UserId", userId).ToDataTable()
            Return table.Rows.Cast(Of DataRow)().Select(Function(row) CStr(row("RoleName"))).ToArray()
        End Function

        ''' <summary>Makes the given roles the user's only ones.</summary>
        Public Function SetRolesOfUser(ByVal userId As Integer, ByVal roleIds() As Integer) As Boolean
            Call New Data.Database().CustomSql("DELETE FROM tordevik_UsersInRoles WHERE UserId = @UserId").AddInputParameter("UserId", userId).ExecuteNonQuery()
            Return AddRolesToUser(userId, roleIds)
        End Function

    End Class

End Namespace
