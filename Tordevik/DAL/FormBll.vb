Namespace Tordevik.DAL

    ''' <summary>The personalized forms: their schemas (tordevik_FormSchemas), fields (tordevik_FormFields, named
    ''' within a schema) and the data sent (tordevik_FormData, a row a sending, with tordevik_FormDataValues,
    ''' a value a field).</summary>
    Public Class FormBll

        ''' <summary>The schemas whose name holds <paramref name="search"/>.</summary>
        Public Function GetSchemas(ByVal search As String) As DataTable
            Return New Data.Database().CustomSql("SELECT * FROM tordevik_FormSchemas WHERE SchemaName LIKE @Search ORDER BY SchemaId DESC") _
                .AddInputParameter("Search", "%" & search & "%").ToDataTable()
        End Function

        ''' <summary>The schema's row, or Nothing when there is none.</summary>
        Public Function GetSchema(ByVal schemaId As Integer) As DataRow
            Return FirstRow(New Data.Database().CustomSql("SELECT * FROM tordevik_FormSchemas WHERE SchemaId = @SchemaId").AddInputParameter("SchemaId", schemaId))
        End Function

        Public Function TableNameExists(ByVal tableName As String) As Boolean
            Return CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_FormSchemas WHERE TableName = @TableName").AddInputParameter("TableName", tableName).ToScalar()) > 0
        End Function

        ''' <summary>Adds a schema (schemaId 0) or updates one, from the values named as its columns.</summary>
        Public Sub SaveSchema(ByVal schemaId As Integer, ByVal values As Dictionary(Of String, Object))
            Save("tordevik_FormSchemas", "SchemaId = @SchemaId", schemaId = 0, values).AddInputParameter("SchemaId", schemaId).ExecuteNonQuery()
        End Sub

        ''' <summary>Deletes the schema with its fields and data.</summary>
        Public Sub DeleteSchema(ByVal schemaId As Integer)
            ClearData(schemaId)
            Call New Data.Database().CustomSql("DELETE FROM tordevik_FormFields WHERE SchemaId = @SchemaId; DELETE FROM tordevik_FormSchemas WHERE SchemaId = @SchemaId") _
                .AddInputParameter("SchemaId", schemaId).ExecuteNonQuery()
        End Sub

        ''' <summary>The schema's fields whose name holds <paramref name="search"/>, in their order.</summary>
        Public Function GetFields(ByVal schemaId As Integer, ByVal search As String) As DataTable
            Return New Data.Database().CustomSql("SELECT * FROM tordevik_FormFields WHERE SchemaId = @SchemaId AND FieldName LIKE @Search ORDER BY Sequence, FieldId") _
                .AddInputParameter("SchemaId", schemaId).AddInputParameter("Search", "%" & search & "%").ToDataTable()
        End Function

        Public Function GetField(ByVal schemaId As Integer, ByVal fieldName As String) As DataRow
            Return FirstRow(New Data.Database().CustomSql("SELECT * FROM tordevik_FormFields WHERE SchemaId = @SchemaId AND FieldName = @FieldName") _
                .AddInputParameter("SchemaId", schemaId).AddInputParameter("FieldName", fieldName))
        End Function

        ''' <summary>Adds the field (when <paramref name="isNew"/>) or updates it, from the values named as its columns.</summary>
        Public Sub SaveField(ByVal schemaId As Integer, ByVal fieldName As String, ByVal isNew As Boolean, ByVal values As Dictionary(Of String, Object))
            values("SchemaId") = schemaId
            values("FieldName") = fieldName
            Save("tordevik_FormFields", "SchemaId = @SchemaId AND FieldName = @FieldName", isNew, values).ExecuteNonQuery()
        End Sub

        ''' <summary>Deletes the field with its values.</summary>
        Public Sub DeleteField(ByVal schemaId As Integer, ByVal fieldName As String)
            Call New Data.Database().CustomSql("DELETE FROM tordevik_FormDataValues WHERE FieldName = @FieldName AND DataId IN (SELECT Id FROM tordevik_FormData WHERE SchemaId = @SchemaId); " &
                "DELETE FROM tordevik_FormFields WHERE SchemaId = @SchemaId AND FieldName = @FieldName") _
                .AddInputParameter("SchemaId", schemaId).AddInputParameter("FieldName", fieldName).ExecuteNonQuery()
        End Sub

        ''' <summary>The data sent to the schema, newest first: Id, AddTime and a column a field.</summary>
        Public Function GetData(ByVal schemaId As Integer) As DataTable
            Dim data As DataTable = New Data.Database().CustomSql("SELECT Id, AddTime FROM tordevik_FormData WHERE SchemaId = @SchemaId ORDER BY Id DESC") _
                .AddInputParameter("SchemaId", schemaId).ToDataTable()
            For Each field As DataRow In GetFields(schemaId, "").Rows
                data.Columns.Add(CStr(field("FieldName")), GetType(String))
            Next
            Dim values As DataTable = New Data.Database().CustomSql("SELECT v.DataId, v.FieldName, v.FieldValue FROM tordevik_FormDataValues v INNER JOIN tordevik_FormData d ON d.Id = v.DataId WHERE d.SchemaId = @SchemaId") _
                .AddInputParameter("SchemaId", schemaId).ToDataTable()
            data.PrimaryKey = New DataColumn() {data.Columns("Id")}
            For Each value As DataRow In values.Rows
                Dim row As DataRow = data.Rows.Find(value("DataId"))
                If data.Columns.Contains(CStr(value("FieldName"))) Then row(CStr(value("FieldName"))) = value("FieldValue")
            Next
            Return data
        End Function

        ''' <summary>The values of the data row (by field name), or Nothing when the schema has no such row.</summary>
        Public Function GetDataValues(ByVal schemaId As Integer, ByVal dataId As Integer) As Dictionary(Of String, String)
            Dim matches As DataRow() = GetData(schemaId).Select("Id = " & dataId)
            If matches.Length = 0 Then Return Nothing
            Return matches(0).Table.Columns.Cast(Of DataColumn)().ToDictionary(Function(c) c.ColumnName, Function(c) matches(0)(c).ToString())
        End Function

        ''' <summary>Saves the values (by field name) as a new data row of the schema (dataId 0) or as row dataId's.</summary>
        Public Sub SaveData(ByVal schemaId As Integer, ByVal dataId As Integer, ByVal values As Dictionary(Of String, String))
            If dataId = 0 Then
                dataId = CInt(New Data.Database().CustomSql("INSERT INTO tordevik_FormData (SchemaId, AddTime) VALUES (@SchemaId, GETDATE()); SELECT SCOPE_IDENTITY()") _
                    .AddInputParameter("SchemaId", schemaId).ToScalar())
            End If
            SaveValues("tordevik_FormDataValues", "DataId", dataId, values)
        End Sub

        ''' <summary>Saves <paramref name="values"/> (by field name) in <paramref name="table"/>, a row a field, under <paramref name="keyColumn"/> = <paramref name="key"/>.</summary>
        Friend Shared Sub SaveValues(ByVal table As String, ByVal keyColumn As String, ByVal key As Integer, ByVal values As Dictionary(Of String, String))
            For Each pair As KeyValuePair(Of String, String) In values
                Call New Data.Database().CustomSql("DELETE FROM " & table & " WHERE " & keyColumn & " = @Key AND FieldName = @FieldName; " &
                    "INSERT INTO " & table & " (" & keyColumn & ", FieldName, FieldValue) VALUES (@Key, @FieldName, @FieldValue)") _
                    .AddInputParameter("Key", key).AddInputParameter("FieldName", pair.Key).AddInputParameter("FieldValue", pair.Value).ExecuteNonQuery()
            Next
        End Sub

        Public Sub DeleteData(ByVal schemaId As Integer, ByVal dataId As Integer)
            Call New Data.Database().CustomSql("DELETE FROM tordevik_FormDataValues WHERE DataId IN (SELECT Id FROM tordevik_FormData WHERE Id = @Id AND SchemaId = @SchemaId); DELETE FROM tordevik_FormData WHERE Id = @Id AND SchemaId = @SchemaId") _
                .AddInputParameter("Id", dataId).AddInputParameter("SchemaId", schemaId).ExecuteNonQuery()
        End Sub

        ''' <summary>Deletes all data sent to the schema.</summary>
        Public Sub ClearData(ByVal schemaId As Integer)
            Call New Data.Database().CustomSql("DELETE FROM tordevik_FormDataValues WHERE DataId IN (SELECT Id FROM tordevik_FormData WHERE SchemaId = @SchemaId); DELETE FROM tordevik_FormData WHERE SchemaId = @SchemaId") _
                .AddInputParameter("SchemaId", schemaId).ExecuteNonQuery()
        End Sub

    End Class

End Namespace
