Namespace Tordevik.MembershipModule.BLL

    ''' <summary>
    ''' The admin menu (tordevik_Modules): groups (no NavigateUrl) and the admin pages under them, named
    ''' by their path under ~/admin/. A role holds the right to open a page when tordevik_ModulesInRoles
    ''' pairs it with the page's row; the system administrators' role holds every right.
    ''' </summary>
    Public Class Modules

        Public Const AdministratorsRoleId As Integer = 1

        ' The rows that a role of the user (@UserId) holds: every row for the system administrators (@RoleId).
        Private Const Held As String = "(EXISTS (SELECT * FROM tordevik_UsersInRoles WHERE UserId = @UserId AND RoleId = @RoleId) " &
            "OR ModuleId IN (SELECT m.ModuleId FROM tordevik_ModulesInRoles m INNER JOIN tordevik_UsersInRoles u ON u.RoleId = m.RoleId WHERE u.UserId = @UserId))"

        ''' <summary>The user's admin menu tree (or front menu tree), by parent and order: the pages shown in the menu that the user may open, and the shown groups (ParentId 0) that hold them.</summary>
        Public Function GetMenus(ByVal userId As Integer, Optional ByVal isAdminModule As Boolean = True) As DataTable
            Const Shown As String = "IsAdminModule = @IsAdminModule AND ModuleState = 1 AND NavigateUrl <> '' AND "
            Return New Data.Database().CustomSql("SELECT ModuleId, ParentId, ModuleName, NavigateUrl, ResGuid FROM tordevik_Modules " &
                "WHERE (" & Shown & Held & ") OR ModuleState = 1 AND ModuleId IN (SELECT ParentId FROM tordevik_Modules WHERE " & Shown & Held & ") ORDER BY ParentId, ShowOrder") _
                .AddInputParameter("UserId", userId).AddInputParameter("RoleId", AdministratorsRoleId).AddInputParameter("IsAdminModule", isAdminModule).ToDataTable()
        End Function

        Private Const Columns As String = "ModuleId, ParentId, ModuleName, NavigateUrl, ShowOrder, ModuleState, IsAdminModule, ResGuid, ModuleType, Target, BigPictureUrl, SmallPictureUrl, CreateDate"

        ''' <summary>The menu row, Nothing if none.</summary>
        Public Function GetModule(ByVal moduleId As Integer) As DataRow
            Return New Data.Database().CustomSql("SELECT " & Columns & " FROM tordevik_Modules WHERE ModuleId = @ModuleId") _
                .AddInputParameter("ModuleId", moduleId).ToDataTable().Rows.Cast(Of DataRow)().FirstOrDefault()
        End Function

        ''' <summary>Saves the menu row <paramref name="moduleId"/>, or a new one (with a new ResGuid) when it is 0.</summary>
        Public Sub SaveModule(ByVal moduleId As Integer, ByVal parentId As Integer, ByVal moduleName As String, ByVal navigateUrl As String, ByVal showOrder As Integer,
                              ByVal moduleState As Boolean, ByVal isAdminModule As Boolean, ByVal moduleType As Integer, ByVal target As String, ByVal bigPictureUrl As String, ByVal smallPictureUrl As String)
            Dim sql As String = If(moduleId = 0,
                "INSERT INTO tordevik_Modules (ParentId, ModuleName, NavigateUrl, ShowOrder, ModuleState, IsAdminModule, ResGuid, ModuleType, Target, BigPictureUrl, SmallPictureUrl) " &
                "VALUES (@ParentId, @ModuleName, @NavigateUrl, @ShowOrder, @ModuleState, @IsAdminModule, @ResGuid, @ModuleType, @Target, @BigPictureUrl, @SmallPictureUrl)",
                "UPDATE tordevik_Modules SET ModuleName = @ModuleName, NavigateUrl = @NavigateUrl, ShowOrder = @ShowOrder, ModuleState = @ModuleState, ModuleType = @ModuleType, " &
                "Target = @Target, BigPictureUrl = @BigPictureUrl, SmallPictureUrl = @SmallPictureUrl WHERE ModuleId = @ModuleId")
            Call New Data.Database().CustomSql(sql).AddInputParameter("ModuleId", moduleId).AddInputParameter("ParentId", parentId).AddInputParameter("ModuleName", moduleName) _
                .AddInputParameter("NavigateUrl", navigateUrl).AddInputParameter("ShowOrder", showOrder).AddInputParameter("ModuleState", moduleState) _
                .AddInputParameter("IsAdminModule", isAdminModule).AddInputParameter("ResGuid", Guid.NewGuid().ToString()).AddInputParameter("ModuleType", moduleType) _
                .AddInputParameter("Target", target).AddInputParameter("BigPictureUrl", bigPictureUrl).AddInputParameter("SmallPictureUrl", smallPictureUrl).ExecuteNonQuery()
        End Sub

        ''' <summary>Deletes the menu row with the rows under it, their operations and the roles' rights to them.</summary>
        Public Sub DeleteModule(ByVal moduleId As Integer)
            Dim db As New Data.Database()
            For Each child As DataRow In db.CustomSql("SELECT ModuleId FROM tordevik_Modules WHERE ParentId = @ModuleId").AddInputParameter("ModuleId", moduleId).ToDataTable().Rows
                DeleteModule(child("ModuleId"))
            Next
            For Each sql As String In {"DELETE FROM tordevik_ModulesInRoles WHERE ModuleId = @ModuleId", "DELETE FROM tordevik_OperationsInRoles WHERE OperationId IN (SELECT OperationId FROM tordevik_ModuleOperations WHERE ModuleId = @ModuleId)",
                                       "DELETE FROM tordevik_ModuleOperations WHERE ModuleId = @ModuleId", "DELETE FROM tordevik_Modules WHERE ModuleId = @ModuleId"}
                db.CustomSql(sql).AddInputParameter("ModuleId", moduleId).ExecuteNonQuery()
            Next
        End Sub

        ''' <summary>Shows (True) or hides the menu row in the menu.</summary>
        Public Sub SetModuleState(ByVal moduleId As Integer, ByVal moduleState As Boolean)
            Call New Data.Database().CustomSql("UPDATE tordevik_Modules SET ModuleState = @ModuleState WHERE ModuleId = @ModuleId") _
                .AddInputParameter("ModuleState", moduleState).AddInputParameter("ModuleId", moduleId).ExecuteNonQuery()
        End Sub

        ''' <summary>Puts the menu row under <paramref name="parentId"/> (0: a root menu), of the same menu and not under itself.</summary>
        Public Sub MoveModule(ByVal moduleId As Integer, ByVal parentId As Integer)
            Call New Data.Database().CustomSql("UPDATE tordevik_Modules SET ParentId = @ParentId WHERE ModuleId = @ModuleId AND ModuleId <> @ParentId AND " &
                "(@ParentId = 0 OR IsAdminModule = (SELECT IsAdminModule FROM tordevik_Modules WHERE ModuleId = @ParentId))") _
                .AddInputParameter("ParentId", parentId).AddInputParameter("ModuleId", moduleId).ExecuteNonQuery()
        End Sub

        ''' <summary>The admin menu's or the front menu's rows, by parent and order.</summary>
        Public Function GetModules(ByVal isAdminModule As Boolean) As DataTable
            Return New Data.Database().CustomSql("SELECT " & Columns & " FROM tordevik_Modules WHERE IsAdminModule = @IsAdminModule ORDER BY ParentId, ShowOrder") _
                .AddInputParameter("IsAdminModule", isAdminModule).ToDataTable()
        End Function

        ''' <summary>False when the page (its path under ~/admin/) is a row of the admin menu that the user's roles do not hold,
        ''' or a page outside the menu and the user holds no admin role.</summary>
        Public Function HasRight(ByVal userId As Integer, ByVal url As String) As Boolean
            If CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_Modules WHERE IsAdminModule = 1 AND NavigateUrl = @Url").AddInputParameter("Url", url).ToScalar()) = 0 Then
                Return CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_UsersInRoles u INNER JOIN tordevik_Roles r ON r.RoleId = u.RoleId WHERE u.UserId = @UserId AND r.IsAdminRole = 1") _
                    .AddInputParameter("UserId", userId).ToScalar()) > 0
            End If
            Return CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_Modules WHERE IsAdminModule = 1 AND NavigateUrl = @Url AND NOT " & Held) _
                .AddInputParameter("Url", url).AddInputParameter("UserId", userId).AddInputParameter("RoleId", AdministratorsRoleId).ToScalar()) = 0
        End Function

        ''' <summary>Whether the user's roles hold the operation <paramref name="operationCode"/> of the admin menu's page <paramref name="url"/> (its path under ~/admin/); the system administrators hold every one.</summary>
        Public Function HasOperation(ByVal userId As Integer, ByVal url As String, ByVal operationCode As String) As Boolean
            Return CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_UsersInRoles WHERE UserId = @UserId AND (RoleId = @RoleId OR RoleId IN (SELECT r.RoleId FROM tordevik_OperationsInRoles r " &
                "INNER JOIN tordevik_ModuleOperations o ON o.OperationId = r.OperationId INNER JOIN tordevik_Modules m ON m.ModuleId = o.ModuleId WHERE m.IsAdminModule = 1 AND m.NavigateUrl = @Url AND o.OperationCode = @OperationCode))") _
                .AddInputParameter("UserId", userId).AddInputParameter("RoleId", AdministratorsRoleId).AddInputParameter("Url", url).AddInputParameter("OperationCode", operationCode).ToScalar()) > 0
        End Function

    End Class

End Namespace
