' Reads and writes the operations of menu rows. Modules.HasOperation matches each operation's
' OperationCode against the roles' rights in tordevik_OperationsInRoles. Each call opens its own
' connection, so DeleteOperation's two deletes run as separate statements, rights first.
Namespace Tordevik.MembershipModule.BLL

    ''' <summary>The operations of the menu's rows (tordevik_ModuleOperations), each with a code that names the right to it.</summary>
    Public Class ModuleOperations

        ''' <summary>
        ''' Every query here must alias tordevik_ModuleOperations as o for these names to resolve.
        ''' </summary>
        Private Const Columns As String = "o.OperationId, o.ModuleId, o.OperationCode, o.OperationName, o.Description, o.ResGuid"

        Public Function GetOperations(ByVal moduleId As Integer) As DataTable
            Return New Data.Database().CustomSql("SELECT " & Columns & " FROM tordevik_ModuleOperations o WHERE o.ModuleId = @ModuleId ORDER BY o.OperationId") _
                .AddInputParameter("ModuleId", moduleId).ToDataTable()
        End Function

        ''' <summary>The operations of the admin menu's or the front menu's rows, with their row's name (ModuleName).</summary>
        Public Function GetOperations(ByVal isAdminModule As Boolean) As DataTable
            ' Rows are ordered by the menu row's parent, then its order, then OperationId, so
            ' operations are grouped under their rows in the order the menu lists them.
            Return New Data.Database().CustomSql("SELECT " & Columns & ", m.ModuleName FROM tordevik_ModuleOperations o INNER JOIN tordevik_Modules m ON m.ModuleId = o.ModuleId " &
                "WHERE m.IsAdminModule = @IsAdminModule ORDER BY m.ParentId, m.ShowOrder, o.OperationId").AddInputParameter("IsAdminModule", isAdminModule).ToDataTable()
        End Function

        ''' <summary>The operation's row, Nothing if none.</summary>
        Public Function GetOperation(ByVal operationId As Integer) As DataRow
            ' FirstOrDefault gives Nothing when no row matches.
            Return New Data.Database().CustomSql("SELECT " & Columns & " FROM tordevik_ModuleOperations o WHERE o.OperationId = @OperationId") _
                .AddInputParameter("OperationId", operationId).ToDataTable().Rows.Cast(Of DataRow)().FirstOrDefault()
        End Function

        Public Sub CreateOperation(ByVal moduleId As Integer, ByVal operationCode As String, ByVal operationName As String, ByVal description As String)
            ' Each operation gets a new GUID string as its ResGuid, and UpdateOperation never
            ' changes it.
            Call New Data.Database().CustomSql("INSERT INTO tordevik_ModuleOperations (ModuleId, OperationCode, OperationName, Description, ResGuid) VALUES (@ModuleId, @OperationCode, @OperationName, @Description, @ResGuid)") _
                .AddInputParameter("ModuleId", moduleId).AddInputParameter("OperationCode", operationCode).AddInputParameter("OperationName", operationName) _
                .AddInputParameter("Description", description).AddInputParameter("ResGuid", Guid.NewGuid().ToString()).ExecuteNonQuery()
        End Sub

        Public Sub UpdateOperation(ByVal operationId As Integer, ByVal operationName As String, ByVal description As String)
            ' Only the name and description change, while the code that rights checks match and
            ' the owning menu row stay as created.
            Call New Data.Database().CustomSql("UPDATE tordevik_ModuleOperations SET OperationName = @OperationName, Description = @Description WHERE OperationId = @OperationId") _
                .AddInputParameter("OperationName", operationName).AddInputParameter("Description", description).AddInputParameter("OperationId", operationId).ExecuteNonQuery()
        End Sub

        ''' <summary>Deletes the operation with the roles' rights to it.</summary>
        Public Sub DeleteOperation(ByVal operationId As Integer)
            Dim db As New Data.Database()
            ' Rights are deleted before the operation so that, once both statements succeed, no
            ' role holds a right to an OperationId that no longer exists. The table names come
            ' from this fixed list, never from input.
            For Each table As String In {"tordevik_OperationsInRoles", "tordevik_ModuleOperations"}
                db.CustomSql("DELETE FROM " & table & " WHERE OperationId = @OperationId").AddInputParameter("OperationId", operationId).ExecuteNonQuery()
            Next
        End Sub

    End Class

End Namespace
