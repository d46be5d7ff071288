' Keeps custom-field classes in tordevik_CustomFieldClasses and their fields in
' tordevik_CustomFields, where a field points to its class by FieldClassId. Each method creates
' its own Data.Database and runs one parameterized statement or batch, so no state is kept between
' calls. Classes and fields are read or written as DataTables and DataRows, or written from
' dictionaries whose keys are column names. Deleting a class also removes its fields in the same
' batch.
Namespace Tordevik.DAL

    ''' <summary>The classes of custom fields (tordevik_CustomFieldClasses) and their fields (tordevik_CustomFields).</summary>
    Public Class CustomFieldBll

        Public Function GetClasses() As DataTable
            ' Classes come back in the order of their ids.
            Return New Data.Database().CustomSql("SELECT * FROM tordevik_CustomFieldClasses ORDER BY FieldClassId").ToDataTable()
        End Function

        ''' <summary>The class's name, or Nothing when there is no such class.</summary>
        Public Function GetClassName(ByVal fieldClassId As Integer) As String
            Dim name As Object = New Data.Database().CustomSql("SELECT ClassName FROM tordevik_CustomFieldClasses WHERE FieldClassId = @FieldClassId").AddInputParameter("FieldClassId", fieldClassId).ToScalar()
            ' This guards against both Nothing and DBNull, so a missing class and a NULL ClassName
            ' look the same to the caller.
            Return If(name Is Nothing OrElse IsDBNull(name), Nothing, CStr(name))
        End Function

        ''' <summary>Saves the class (a new one when fieldClassId is 0) and returns its id.</summary>
        Public Function SaveClass(ByVal fieldClassId As Integer, ByVal className As String) As Integer
            ' Id 0 chooses the INSERT, which returns the new identity, and any other id chooses
            ' the UPDATE, which returns that id. For example, SaveClass(5, "Sizes") returns 5
            ' whether or not row 5 exists. Both parameters are added to either statement.
            Return CInt(New Data.Database().CustomSql(If(fieldClassId = 0,
                "INSERT INTO tordevik_CustomFieldClasses (ClassName) VALUES (@ClassName); SELECT SCOPE_IDENTITY()",
                "UPDATE tordevik_CustomFieldClasses SET ClassName = @ClassName WHERE FieldClassId = @FieldClassId; SELECT @FieldClassId")) _
                .AddInputParameter("FieldClassId", fieldClassId).AddInputParameter("ClassName", className).ToScalar())
        End Function

        ''' <summary>Deletes the class with its fields.</summary>
        Public Sub DeleteClass(ByVal fieldClassId As Integer)
            ' The fields are deleted before their class in one batch, so no field is left holding
            ' the id of a removed class.
            Call New Data.Database().CustomSql("DELETE FROM tordevik_CustomFields WHERE FieldClassId = @FieldClassId; DELETE FROM tordevik_CustomFieldClasses WHERE FieldClassId = @FieldClassId") _
                .AddInputParameter("FieldClassId", fieldClassId).ExecuteNonQuery()
        End Sub

        Public Function GetFields(ByVal fieldClassId As Integer) As DataTable
            ' Fields with the same Sequence keep the order of their FieldId.
            Return New Data.Database().CustomSql("SELECT * FROM tordevik_CustomFields WHERE FieldClassId = @FieldClassId ORDER BY Sequence, FieldId") _
                .AddInputParameter("FieldClassId", fieldClassId).ToDataTable()
        End Function

        Public Function FieldExists(ByVal fieldName As String) As Boolean
            ' The count covers fields of every class, so a name used in any class counts as
            ' existing.
            Return CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_CustomFields WHERE FieldName = @FieldName").AddInputParameter("FieldName", fieldName).ToScalar()) > 0
        End Function

        ''' <summary>Adds a field from the values named as its columns.</summary>
        Public Sub AddField(ByVal values As Dictionary(Of String, Object))
            ' The keys are both the column names and the parameter names. For example, keys
            ' FieldName and Sequence give "(FieldName, Sequence) VALUES (@FieldName, @Sequence)".
            ' An empty dictionary leaves both lists empty.
            Dim command As Data.CustomSqlBuilder = New Data.Database().CustomSql("INSERT INTO tordevik_CustomFields (" & String.Join(", ", values.Keys) & ") VALUES (" &
                String.Join(", ", values.Keys.Select(Function(name) "@" & name)) & ")")
            ' Each parameter is named after its key, which matches the placeholders built above,
            ' so the order of the entries doesn't matter.
            For Each pair As KeyValuePair(Of String, Object) In values
                command.AddInputParameter(pair.Key, pair.Value)
            Next
            command.ExecuteNonQuery()
        End Sub

        ''' <summary>The field with the id, or Nothing when there is no such field.</summary>
        Public Function GetField(ByVal fieldId As Integer) As DataRow
            Return Rows.FirstRow(New Data.Database().CustomSql("SELECT * FROM tordevik_CustomFields WHERE FieldId = @FieldId").AddInputParameter("FieldId", fieldId))
        End Function

        ''' <summary>Sets the field's values named as its columns.</summary>
        Public Sub UpdateField(ByVal fieldId As Integer, ByVal values As Dictionary(Of String, Object))
            ' For example, {Sequence: 3} gives "SET Sequence = @Sequence WHERE FieldId =
            ' @FieldId".
            Dim command As Data.CustomSqlBuilder = New Data.Database().CustomSql("UPDATE tordevik_CustomFields SET " &
                String.Join(", ", values.Keys.Select(Function(name) name & " = @" & name)) & " WHERE FieldId = @FieldId").AddInputParameter("FieldId", fieldId)
            For Each pair As KeyValuePair(Of String, Object) In values
                command.AddInputParameter(pair.Key, pair.Value)
            Next
            command.ExecuteNonQuery()
        End Sub

        Public Sub DeleteField(ByVal fieldName As String)
            ' This matches by name alone, so a field with this name is removed from every class.
            Call New Data.Database().CustomSql("DELETE FROM tordevik_CustomFields WHERE FieldName = @FieldName").AddInputParameter("FieldName", fieldName).ExecuteNonQuery()
        End Sub

    End Class

End Namespace
