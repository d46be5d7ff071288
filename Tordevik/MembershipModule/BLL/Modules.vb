Namespace Tordevik.MembershipModule.BLL

    ''' <summary>
    ''' The admin menu (tordevik_Modules): groups (no NavigateUrl) and the admin pages under them, named
    ''' by their path under ~/admin/. A role holds the right to open a page when tordevik_ModulesInRoles
    ''' pairs it with the page's row; the system administrators' role holds every right.
    ''' </summary>
    Public Class Modules

        Private Const AdministratorsRoleId As Integer = 1

        ' The rows that a role of the user (@UserId) holds: every row for the system administrators (@RoleId).
        Private Const Held As String = "(EXISTS (SELECT * FROM tordevik_UsersInRoles WHERE UserId = @UserId AND RoleId = @RoleId) " &
            "OR ModuleId IN (SELECT m.ModuleId FROM tordevik_ModulesInRoles m INNER JOIN tordevik_UsersInRoles u ON u.RoleId = m.RoleId WHERE u.UserId = @UserId))"

        ''' <summary>The user's admin menu tree, by parent and order: the pages shown in the menu that the user may open, and the groups (ParentId 0) that hold them.</summary>
        Public Function GetMenus(ByVal userId As Integer) As DataTable
            Const Shown As String = "IsAdminModule = 1 AND ModuleState = 1 AND NavigateUrl <> '' AND "
            Return New Data.Database().CustomSql("SELECT ModuleId, ParentId, ModuleName, NavigateUrl, ResGuid FROM tordevik_Modules " &
                "WHERE (" & Shown & Held & ") OR ModuleId IN (SELECT ParentId FROM tordevik_Modules WHERE " & Shown & Held & ") ORDER BY ParentId, ShowOrder") _
                .AddInputParameter("UserId", userId).AddInputParameter("RoleId", AdministratorsRoleId).ToDataTable()
        End Function

        ''' <summary>The admin menu's or the front menu's rows, by parent and order.</summary>
        Public Function GetModules(ByVal isAdminModule As Boolean) As DataTable
            Return New Data.Database().CustomSql("SELECT ModuleId, ParentId, ModuleName, NavigateUrl, ShowOrder, ModuleState FROM tordevik_Modules WHERE IsAdminModule = @IsAdminModule ORDER BY ParentId, ShowOrder") _
                .AddInputParameter("IsAdminModule", isAdminModule).ToDataTable()
        End Function

        ''' <summary>False when the page (its path under ~/admin/) is a row of the admin menu that the user's roles do not hold.</summary>
        Public Function HasRight(ByVal userId As Integer, ByVal url As String) As Boolean
            Return CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_Modules WHERE IsAdminModule = 1 AND NavigateUrl = @Url AND NOT " & Held) _
                .AddInputParameter("Url", url).AddInputParameter("UserId", userId).AddInputParameter("RoleId", AdministratorsRoleId).ToScalar()) = 0
        End Function

    End Class

End Namespace
