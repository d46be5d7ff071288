''' <summary>Writes into the installed database (the SQL Server stand-in's SQLite file) what the tests need there that no page of theirs writes.</summary>
Friend Module Seed

    ''' <summary>Runs SQLite SQL (parameters @p0, @p1, ...) on the installed database; returns the first value it gives.</summary>
    Public Function Execute(site As InstalledSite, sql As String, ParamArray values() As Object) As Object
        Dim folder = site.WebConfig().Descendants("add").First(Function(a) CStr(a.Attribute("key")) = "SqlServerStandIn.DataFolder").Attribute("value").Value
        Using conn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & IO.Path.Combine(folder, InstalledSite.Catalog & ".db")),
              cmd As New Mono.Data.Sqlite.SqliteCommand(sql, conn)
            conn.Open()
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

End Module
