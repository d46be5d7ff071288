Namespace Tordevik.DAL

    ''' <summary>Moves an entity's properties to and from a table whose columns bear their names.</summary>
    Friend Module Rows

        ''' <summary>The entities of the rows, each property set from the column of its name where the table has one.</summary>
        Public Function ToList(Of T As New)(ByVal table As DataTable) As List(Of T)
            Dim items As New List(Of T)
            For Each row As DataRow In table.Rows
                Dim item As New T()
                For Each p In GetType(T).GetProperties().Where(Function(x) table.Columns.Contains(x.Name))
                    If row(p.Name) IsNot DBNull.Value Then p.SetValue(item, Convert.ChangeType(row(p.Name), p.PropertyType), Nothing)
                Next
                items.Add(item)
            Next
            Return items
        End Function

        ''' <summary>"INSERT INTO table (columns) VALUES (@columns); SELECT SCOPE_IDENTITY()" or "UPDATE table SET column = @column... WHERE key = @key"
        ''' for the columns given, with the entity's values as parameters.</summary>
        Public Function Save(ByVal item As Object, ByVal table As String, ByVal key As String, ByVal columns As String()) As Data.CustomSqlBuilder
            Dim sql As String
            If CInt(CallByName(item, key, CallType.Get)) = 0 Then
                sql = "INSERT INTO " & table & " (" & String.Join(", ", columns) & ") VALUES (@" & String.Join(", @", columns) & "); SELECT SCOPE_IDENTITY()"
            Else
                sql = "UPDATE " & table & " SET " & String.Join(", ", columns.Select(Function(c) c & " = @" & c)) & " WHERE " & key & " = @" & key
            End If
            Dim builder As Data.CustomSqlBuilder = New Data.Database().CustomSql(sql).AddInputParameter(key, CallByName(item, key, CallType.Get))
            For Each c In columns
                builder.AddInputParameter(c, CallByName(item, c, CallType.Get))
            Next
            Return builder
        End Function

        ''' <summary>An INSERT of the values into the table, or an UPDATE of them where <paramref name="where"/>.</summary>
        Public Function Save(ByVal table As String, ByVal where As String, ByVal isNew As Boolean, ByVal values As Dictionary(Of String, Object)) As Data.CustomSqlBuilder
            Dim command As Data.CustomSqlBuilder = New Data.Database().CustomSql(If(isNew,
                "INSERT INTO " & table & " (" & String.Join(", ", values.Keys) & ") VALUES (" & String.Join(", ", values.Keys.Select(Function(name) "@" & name)) & ")",
                "UPDATE " & table & " SET " & String.Join(", ", values.Keys.Select(Function(name) name & " = @" & name)) & " WHERE " & where))
            For Each pair As KeyValuePair(Of String, Object) In values
                command.AddInputParameter(pair.Key, pair.Value)
            Next
            Return command
        End Function

        ''' <summary>The first row of the command's result, or Nothing when it has none.</summary>
        Public Function FirstRow(ByVal command As Data.CustomSqlBuilder) As DataRow
            Dim table As DataTable = command.ToDataTable()
            Return If(table.Rows.Count = 0, Nothing, table.Rows(0))
        End Function

    End Module

End Namespace
