' Reads and writes the rows of tordevik_AccessorieServer, and each method opens its own Database
' for a single command. SaveServer moves the default flag by clearing it on every row before the
' saved row is written.
Namespace Tordevik.DAL

    ''' <summary>The places attachments are kept (tordevik_AccessorieServer), one of them the default.</summary>
    Public Class AccessorieServerBll

        Public Function GetServers() As DataTable
            Return New Data.Database().CustomSql("SELECT * FROM tordevik_AccessorieServer ORDER BY ServerId").ToDataTable()
        End Function

        Public Function GetServer(ByVal serverId As Integer) As DataRow
            Return FirstRow(New Data.Database().CustomSql("SELECT * FROM tordevik_AccessorieServer WHERE ServerId = @ServerId").AddInputParameter("ServerId", serverId))
        End Function

        ''' <summary>Adds a place (<paramref name="serverId"/> 0) or updates it; a new default takes that from the others.</summary>
        Public Sub SaveServer(ByVal serverId As Integer, ByVal name As String, ByVal url As String, ByVal physicalPath As String, ByVal isDefault As Boolean)
            Dim db As New Data.Database()
            ' The clear runs first so that the row written next, with IsDefault true, ends up as
            ' the only default.
            If isDefault Then db.CustomSql("UPDATE tordevik_AccessorieServer SET IsDefault = 0").ExecuteNonQuery()
            ' Both statements take the same parameter chain, so one call serves either branch; the
            ' INSERT does not use @ServerId.
            db.CustomSql(If(serverId = 0, "INSERT INTO tordevik_AccessorieServer (ServerName, ServerUrl, PhysicalPath, IsDefault) VALUES (@Name, @Url, @PhysicalPath, @IsDefault)",
                "UPDATE tordevik_AccessorieServer SET ServerName = @Name, ServerUrl = @Url, PhysicalPath = @PhysicalPath, IsDefault = @IsDefault WHERE ServerId = @ServerId")) _
                .AddInputParameter("Name", name).AddInputParameter("Url", url).AddInputParameter("PhysicalPath", physicalPath).AddInputParameter("IsDefault", isDefault) _
                .AddInputParameter("ServerId", serverId).ExecuteNonQuery()
        End Sub

        Public Sub DeleteServer(ByVal serverId As Integer)
            Call New Data.Database().CustomSql("DELETE FROM tordevik_AccessorieServer WHERE ServerId = @ServerId").AddInputParameter("ServerId", serverId).ExecuteNonQuery()
        End Sub

    End Class

End Namespace
