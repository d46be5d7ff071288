Namespace Tordevik.LogModule.BLL

    Partial Public Class UserLogs

        ''' <summary>The columns that the list's search type (0 user name, 1 title, 2 content) looks in.</summary>
        Private Shared ReadOnly SearchColumns() As String = {"UserName", "Title", "Content"}

        ''' <summary>One page (from 1) of the entries, newest first, whose column of <paramref name="searchType"/> holds <paramref name="key"/>; <paramref name="count"/> gets how many there are.</summary>
        Public Function GetUserLogs(ByVal searchType As Integer, ByVal key As String, ByVal pageIndex As Integer, ByVal pageSize As Integer, ByRef count As Integer) As DataTable
            Dim where As String = " WHERE " & SearchColumns(searchType) & " LIKE @Key"
            count = CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_UserLogs" & where).AddInputParameter("Key", "%" & key & "%").ToScalar())
            Return New Data.Database().CustomSql("SELECT * FROM (SELECT ROW_NUMBER() OVER (ORDER BY LogId DESC) AS RowNumber, * FROM tordevik_UserLogs" & where & ") AS Logs WHERE RowNumber BETWEEN @First AND @Last") _
                .AddInputParameter("Key", "%" & key & "%").AddInputParameter("First", (pageIndex - 1) * pageSize + 1).AddInputParameter("Last", pageIndex * pageSize).ToDataTable()
        End Function

        ''' <summary>The entry, or Nothing when there is none.</summary>
        Public Function GetUserLog(ByVal logId As Integer) As DataRow
            Return DAL.FirstRow(New Data.Database().CustomSql("SELECT * FROM tordevik_UserLogs WHERE LogId = @LogId").AddInputParameter("LogId", logId))
        End Function

        Public Sub Delete(ByVal logId As Integer)
            Call New Data.Database().CustomSql("DELETE FROM tordevik_UserLogs WHERE LogId = @LogId").AddInputParameter("LogId", logId).ExecuteNonQuery()
        End Sub

    End Class

End Namespace
