Namespace Tordevik.MembershipModule.BLL

    Partial Public Class Roles

        ''' <summary>All roles (RoleId, RoleName), in the order made.</summary>
        Public Function GetRoles() As DataTable
            Return New Data.Database().CustomSql("SELECT RoleId, RoleName FROM tordevik_Roles ORDER BY RoleId").ToDataTable()
        End Function

    End Class

End Namespace
