Namespace Tordevik.CMS.BaseModule.BLL

    ''' <summary>The templates' constants (tordevik_Variables): a text constant holds its content; a collection
    ''' constant (IsParent) holds text constants (ParentId its id) instead.</summary>
    Public Class Variables

        ''' <summary>Every constant: collections and top-level text constants by name, each collection's members after it.</summary>
        Public Function GetVariables() As DataTable
            Return New Data.Database().CustomSql("SELECT * FROM tordevik_Variables ORDER BY ParentId, VariableName").ToDataTable()
        End Function

        ''' <summary>The constant, or Nothing when there is none.</summary>
        Public Function GetVariable(ByVal variableId As Integer) As DataRow
            Return DAL.FirstRow(New Data.Database().CustomSql("SELECT * FROM tordevik_Variables WHERE VariableId = @VariableId").AddInputParameter("VariableId", variableId))
        End Function

        ''' <summary>Adds the constant; False when its name is taken in the same collection (or at the top).</summary>
        Public Function Add(ByVal parentId As Integer, ByVal name As String, ByVal isParent As Boolean, ByVal content As String, ByVal description As String) As Boolean
            If CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_Variables WHERE ParentId = @ParentId AND VariableName = @VariableName") _
                .AddInputParameter("ParentId", parentId).AddInputParameter("VariableName", name).ToScalar()) > 0 Then Return False
            Call New Data.Database().CustomSql("INSERT INTO tordevik_Variables (ParentId, VariableName, IsParent, Content, Description) VALUES (@ParentId, @VariableName, @IsParent, @Content, @Description)") _
                .AddInputParameter("ParentId", parentId).AddInputParameter("VariableName", name).AddInputParameter("IsParent", isParent) _
                .AddInputParameter("Content", content).AddInputParameter("Description", description).ExecuteNonQuery()
            Return True
        End Function

        Public Sub Update(ByVal variableId As Integer, ByVal content As String, ByVal description As String)
            Call New Data.Database().CustomSql("UPDATE tordevik_Variables SET Content = @Content, Description = @Description WHERE VariableId = @VariableId") _
                .AddInputParameter("Content", content).AddInputParameter("Description", description).AddInputParameter("VariableId", variableId).ExecuteNonQuery()
        End Sub

        ''' <summary>Deletes the constant with the members of a collection.</summary>
        Public Sub Delete(ByVal variableId As Integer)
            Call New Data.Database().CustomSql("DELETE FROM tordevik_Variables WHERE VariableId = @VariableId OR ParentId = @VariableId").AddInputParameter("VariableId", variableId).ExecuteNonQuery()
        End Sub

    End Class

End Namespace
