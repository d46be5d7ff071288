Namespace Tordevik.LogModule.BLL

    ''' <summary>The system log (tordevik_SystemLogs): LogType 1 information, 2 warning, 3 error; the page (Url) and Ip of the request.</summary>
    Public Class SystemLogs

        ''' <summary>One page (from 1) of the entries, newest first, of <paramref name="logType"/> (0 every type) whose content holds <paramref name="key"/>; <paramref name="count"/> gets how many there are.</summary>
        Public Function GetSystemLogs(ByVal logType As Integer, ByVal key As String, ByVal pageIndex As Integer, ByVal pageSize As Integer, ByRef count As Integer) As DataTable
            Const Where As String = " WHERE (@LogType = 0 OR LogType = @LogType) AND Content LIKE @Key"
            count = CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_SystemLogs" & Where) _
                .AddInputParameter("LogType", logType).AddInputParameter("Key", "%" & key & "%").ToScalar())
            Return New Data.Database().CustomSql("SELECT * FROM (SELECT ROW_NUMBER() OVER (ORDER BY LogId DESC) AS RowNumber, * FROM tordevik_SystemLogs" & Where & ") AS Logs WHERE RowNumber BETWEEN @First AND @Last") _
                .AddInputParameter("LogType", logType).AddInputParameter("Key", "%" & key & "%") _
                .AddInputParameter("First", (pageIndex - 1) * pageSize + 1).AddInputParameter("Last", pageIndex * pageSize).ToDataTable()
        End Function

        ''' <summary>The entries of the ids given, in that order, or every entry, oldest first, when <paramref name="logIds"/> is Nothing.</summary>
        Public Function GetSystemLogs(ByVal logIds As IEnumerable(Of Integer)) As DataTable
            If logIds Is Nothing Then Return New Data.Database().CustomSql("SELECT * FROM tordevik_SystemLogs ORDER BY LogId").ToDataTable()
            Dim table As DataTable = New Data.Database().CustomSql("SELECT * FROM tordevik_SystemLogs WHERE 0 = 1").ToDataTable()
            For Each logId As Integer In logIds
                Dim row As DataRow = GetSystemLog(logId)
                If row IsNot Nothing Then table.ImportRow(row)
            Next
            Return table
        End Function

        ''' <summary>The entry, or Nothing when there is none.</summary>
        Public Function GetSystemLog(ByVal logId As Integer) As DataRow
            Return DAL.FirstRow(New Data.Database().CustomSql("SELECT * FROM tordevik_SystemLogs WHERE LogId = @LogId").AddInputParameter("LogId", logId))
        End Function

        Public Sub Add(ByVal logType As Integer, ByVal url As String, ByVal ip As String, ByVal content As String)
            Call New Data.Database().CustomSql("INSERT INTO tordevik_SystemLogs (LogType, Url, Ip, Content) VALUES (@LogType, @Url, @Ip, @Content)") _
                .AddInputParameter("LogType", logType).AddInputParameter("Url", url).AddInputParameter("Ip", ip).AddInputParameter("Content", content).ExecuteNonQuery()
        End Sub

        Public Sub Delete(ByVal logId As Integer)
            Call New Data.Database().CustomSql("DELETE FROM tordevik_SystemLogs WHERE LogId = @LogId").AddInputParameter("LogId", logId).ExecuteNonQuery()
        End Sub

    End Class

End Namespace
