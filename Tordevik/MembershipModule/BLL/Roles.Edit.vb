' Reads and edits roles, their members and their rights through a new Data.Database per call: each
' query is built by CustomSql, given its parameters, then run as a table, a scalar or a non-query.
' Rights are kept per menu, and the isAdminModule flag limits both module rows and operations to
' the admin or the front menu, so saving one menu's rights leaves the other's alone. The Set
' methods replace rather than add: they first delete the role's rows of that menu, then insert
' each distinct id. DeleteRole clears the link tables before the role row. SetRolesOfUser hands
' the re-adding to AddRolesToUser in the other part of the class.
Namespace Tordevik.MembershipModule.BLL

    ''' <summary>The roles' list, names, rights to the menu's pages (tordevik_ModulesInRoles) and their operations (tordevik_OperationsInRoles), and the roles given to a user.</summary>
    Partial Public Class Roles

        Public Function GetRoles() As DataTable
            ' Every role with its flags, in RoleId order, which GetRoleNamesForUser also follows.
            Return New Data.Database().CustomSql("SELECT RoleId, RoleName, Description, IsAdminRole, IsSystemSign FROM tordevik_Roles ORDER BY RoleId").ToDataTable()
        End Function

        ''' <summary>The role's row, Nothing if none.</summary>
        Public Function GetRole(ByVal roleId As Integer) As DataRow
            ' FirstOrDefault gives Nothing when no row has the id.
            Return New Data.Database().CustomSql("SELECT RoleId, RoleName, Description, IsAdminRole, IsSystemSign FROM tordevik_Roles WHERE RoleId = @RoleId") _
                .AddInputParameter("RoleId", roleId).ToDataTable().Rows.Cast(Of DataRow)().FirstOrDefault()
        End Function

        Public Function GetUsersCount(ByVal roleId As Integer) As Integer
            ' COUNT(*) always returns one row, so a role without members gives 0 rather than
            ' Nothing.
            Return CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_UsersInRoles WHERE RoleId = @RoleId").AddInputParameter("RoleId", roleId).ToScalar())
        End Function

        ''' <summary>True when a role other than <paramref name="exceptRoleId"/> is named <paramref name="roleName"/>.</summary>
        Public Function RoleExists(ByVal roleName As String, Optional ByVal exceptRoleId As Integer = 0) As Boolean
            ' With the default 0, the name is checked against every role whose id is not 0, as for
            ' a new role; on a rename, passing the role's own id keeps it from matching itself.
            Return CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_Roles WHERE RoleName = @RoleName AND RoleId <> @RoleId") _
                .AddInputParameter("RoleName", roleName).AddInputParameter("RoleId", exceptRoleId).ToScalar()) > 0
        End Function

        Public Sub CreateRole(ByVal roleName As String, ByVal description As String, ByVal isAdminRole As Boolean)
            ' New roles always get IsSystemSign 0, so DeleteRole can remove any role made here.
            Call New Data.Database().CustomSql("INSERT INTO tordevik_Roles (RoleName, Description, IsAdminRole, IsSystemSign) VALUES (@RoleName, @Description, @IsAdminRole, 0)") _
                .AddInputParameter("RoleName", roleName).AddInputParameter("Description", description).AddInputParameter("IsAdminRole", isAdminRole).ExecuteNonQuery()
        End Sub

        Public Sub UpdateRole(ByVal roleId As Integer, ByVal roleName As String, ByVal description As String)
            Call New Data.Database().CustomSql("UPDATE tordevik_Roles SET RoleName = @RoleName, Description = @Description WHERE RoleId = @RoleId") _
                .AddInputParameter("RoleName", roleName).AddInputParameter("Description", description).AddInputParameter("RoleId", roleId).ExecuteNonQuery()
        End Sub

        ''' <summary>Deletes the role with its members and rights, unless it is a system role.</summary>
        Public Sub DeleteRole(ByVal roleId As Integer)
            Dim db As New Data.Database()
            ' Returns without deleting anything when the id names no role or the role's
            ' IsSystemSign is not 0.
            If CInt(db.CustomSql("SELECT COUNT(*) FROM tordevik_Roles WHERE RoleId = @RoleId AND IsSystemSign = 0").AddInputParameter("RoleId", roleId).ToScalar()) = 0 Then Return
            ' The link tables come before tordevik_Roles so that no member or right rows are left
            ' pointing at the removed role; table names come only from this fixed list.
            For Each table As String In {"tordevik_UsersInRoles", "tordevik_ModulesInRoles", "tordevik_OperationsInRoles", "tordevik_Roles"}
                db.CustomSql("DELETE FROM " & table & " WHERE RoleId = @RoleId").AddInputParameter("RoleId", roleId).ExecuteNonQuery()
            Next
        End Sub

        ''' <summary>The menu rows (admin or front) that the role holds.</summary>
        Public Function GetModuleIds(ByVal roleId As Integer, ByVal isAdminModule As Boolean) As Integer()
            Return New Data.Database().CustomSql("SELECT r.ModuleId FROM tordevik_ModulesInRoles r INNER JOIN tordevik_Modules m ON m.ModuleId = r.ModuleId WHERE r.RoleId = @RoleId AND m.IsAdminModule = @IsAdminModule") _
                .AddInputParameter("RoleId", roleId).AddInputParameter("IsAdminModule", isAdminModule).ToDataTable().Rows.Cast(Of DataRow)().Select(Function(row) CInt(row("ModuleId"))).ToArray()
        End Function

        ''' <summary>Gives the role the menu rows (admin or front) <paramref name="moduleIds"/> and no others of that menu.</summary>
        Public Sub SetModules(ByVal roleId As Integer, ByVal isAdminModule As Boolean, ByVal moduleIds As IEnumerable(Of Integer))
            Dim db As New Data.Database()
            ' The subquery keeps the delete to modules of the chosen menu; for example,
            ' SetModules(3, True, {5}) leaves role 3's front-menu rows untouched.
            db.CustomSql("DELETE FROM tordevik_ModulesInRoles WHERE RoleId = @RoleId AND ModuleId IN (SELECT ModuleId FROM tordevik_Modules WHERE IsAdminModule = @IsAdminModule)") _
                .AddInputParameter("RoleId", roleId).AddInputParameter("IsAdminModule", isAdminModule).ExecuteNonQuery()
            ' Distinct keeps a repeated id from inserting the same pair twice; an empty list
            ' leaves the role with no rows of that menu.
            For Each moduleId As Integer In moduleIds.Distinct()
                ' INSERT ... SELECT adds a row only when the module exists and belongs to the
                ' chosen menu, so an unknown id or one of the other menu inserts nothing and
                ' raises no error.
                db.CustomSql("INSERT INTO tordevik_ModulesInRoles (RoleId, ModuleId) SELECT @RoleId, ModuleId FROM tordevik_Modules WHERE ModuleId = @ModuleId AND IsAdminModule = @IsAdminModule") _
                    .AddInputParameter("RoleId", roleId).AddInputParameter("ModuleId", moduleId).AddInputParameter("IsAdminModule", isAdminModule).ExecuteNonQuery()
            Next
        End Sub

        ''' <summary>The operations (of the admin menu's or the front menu's rows) that the role holds.</summary>
        Public Function GetOperationIds(ByVal roleId As Integer, ByVal isAdminModule As Boolean) As Integer()
            ' An operation belongs to a menu only through its module, hence the two joins.
            Return New Data.Database().CustomSql("SELECT r.OperationId FROM tordevik_OperationsInRoles r INNER JOIN tordevik_ModuleOperations o ON o.OperationId = r.OperationId " &
                "INNER JOIN tordevik_Modules m ON m.ModuleId = o.ModuleId WHERE r.RoleId = @RoleId AND m.IsAdminModule = @IsAdminModule") _
                .AddInputParameter("RoleId", roleId).AddInputParameter("IsAdminModule", isAdminModule).ToDataTable().Rows.Cast(Of DataRow)().Select(Function(row) CInt(row("OperationId"))).ToArray()
        End Function

        ''' <summary>Gives the role the operations <paramref name="operationIds"/> and no others of the admin menu's (or the front menu's) rows.</summary>
        Public Sub SetOperations(ByVal roleId As Integer, ByVal isAdminModule As Boolean, ByVal operationIds As IEnumerable(Of Integer))
            ' The delete and the inserts share this subquery, so both apply the same menu filter.
            Const OfMenu As String = "SELECT o.OperationId FROM tordevik_ModuleOperations o INNER JOIN tordevik_Modules m ON m.ModuleId = o.ModuleId WHERE m.IsAdminModule = @IsAdminModule"
            Dim db As New Data.Database()
            db.CustomSql("DELETE FROM tordevik_OperationsInRoles WHERE RoleId = @RoleId AND OperationId IN (" & OfMenu & ")") _
                .AddInputParameter("RoleId", roleId).AddInputParameter("IsAdminModule", isAdminModule).ExecuteNonQuery()
            For Each operationId As Integer In operationIds.Distinct()
                ' An operation outside the chosen menu selects no row here, so it is skipped
                ' silently, as in SetModules.
                db.CustomSql("INSERT INTO tordevik_OperationsInRoles (RoleId, OperationId) SELECT @RoleId, OperationId FROM (" & OfMenu & ") t WHERE OperationId = @OperationId") _
                    .AddInputParameter("RoleId", roleId).AddInputParameter("OperationId", operationId).AddInputParameter("IsAdminModule", isAdminModule).ExecuteNonQuery()
            Next
        End Sub

        ''' <summary>The back-end roles (admin roles) or the front-end ones: RoleId, RoleName.</summary>
        Public Function GetRolesOfKind(ByVal isAdminRole As Boolean) As DataTable
            Return New Data.Database().CustomSql("SELECT RoleId, RoleName FROM tordevik_Roles WHERE IsAdminRole = @IsAdminRole ORDER BY RoleId") _
                .AddInputParameter("IsAdminRole", isAdminRole).ToDataTable()
        End Function

        ''' <summary>The names of the roles that the user holds.</summary>
        Public Function GetRoleNamesForUser(ByVal userId As Integer) As String()
            ' An inner join, so membership rows whose role no longer exists give no name.
            Dim table As DataTable = New Data.Database().CustomSql("SELECT r.RoleName FROM tordevik_Roles r INNER JOIN tordevik_UsersInRoles u ON u.RoleId = r.RoleId WHERE u.UserId = @UserId ORDER BY r.RoleId") _
                .AddInputParameter("UserId", userId).ToDataTable()
            Return table.Rows.Cast(Of DataRow)().Select(Function(row) CStr(row("RoleName"))).ToArray()
        End Function

        ''' <summary>Makes the given roles the user's only ones.</summary>
        Public Function SetRolesOfUser(ByVal userId As Integer, ByVal roleIds() As Integer) As Boolean
            ' All of the user's memberships are removed before the re-add, so a failed insert
            ' leaves the user without that role.
            Call New Data.Database().CustomSql("DELETE FROM tordevik_UsersInRoles WHERE UserId = @UserId").AddInputParameter("UserId", userId).ExecuteNonQuery()
            ' The result is True only when the user holds every given id afterwards; an id that
            ' names no role, or a user id that names no user, makes it False.
            Return AddRolesToUser(userId, roleIds)
        End Function

    End Class

End Namespace
