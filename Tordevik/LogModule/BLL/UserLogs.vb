Namespace Tordevik.LogModule.BLL

    ''' <summary>The users' log (tordevik_UserLogs): what a user did, where (the admin or the front site) and with what result.</summary>
    Partial Public Class UserLogs

        Public Sub Add(ByVal userName As String, ByVal logType As String, ByVal title As String, ByVal content As String, ByVal isManage As Boolean, ByVal result As Boolean, ByVal ip As String)
            Call New Data.Database().CustomSql("INSERT INTO tordevik_UserLogs (UserName, LogType, Title, Content, IsManage, Result, Ip) " &
                "VALUES (@UserName, @LogType, @Title, @Content, @IsManage, @Result, @Ip)") _
                .AddInputParameter("UserName", userName).AddInputParameter("LogType", logType).AddInputParameter("Title", title) _
                .AddInputParameter("Content", content).AddInputParameter("IsManage", isManage).AddInputParameter("Result", result) _
                .AddInputParameter("Ip", ip).ExecuteNonQuery()
        End Sub

    End Class

End Namespace
