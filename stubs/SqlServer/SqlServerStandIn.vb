' Stands in for Microsoft SQL Server, the database server the product runs on (reached through a
' DbProviderFactory that takes SqlClient connection strings). No SQL Server runs here: each database
' is a SQLite file in the folder of appSetting SqlServerStandIn.DataFolder, worked by Mono.Data.Sqlite.
' Logins: sa with appSetting SqlServerStandIn.SaPassword, and those made by sp_addlogin (kept in the
' master database's syslogins); any other name or password is refused. Every login reaches every
' database, so sp_grantdbaccess and sp_addrolemember change nothing. The T-SQL that the project's SQL
' uses is rewritten into SQLite as it runs (see SqlServerStandInCommand); identity columns are written
' "int IDENTITY(1,1) NOT NULL PRIMARY KEY".

Namespace Stubs.SqlServer

    Public Class SqlServerStandInFactory
        Inherits DbProviderFactory

        Public Shared ReadOnly Instance As New SqlServerStandInFactory()

        Public Overrides Function CreateConnection() As DbConnection
            Return New SqlServerStandInConnection()
        End Function

        Public Overrides Function CreateCommand() As DbCommand
            Return New SqlServerStandInCommand()
        End Function

    End Class

    ''' <summary>A connection to one database of the stand-in, opened as the login of its connection string.</summary>
    Public Class SqlServerStandInConnection
        Inherits DbConnection

        Friend Inner As SqliteConnection
        Private databaseName As String

        Public Overrides Property ConnectionString As String

        Public Overrides ReadOnly Property Database As String
            Get
                Return databaseName
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return DataFolder
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return Inner.ServerVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(Inner Is Nothing, ConnectionState.Closed, Inner.State)
            End Get
        End Property

        Private Shared ReadOnly Property DataFolder As String
            Get
                Return ConfigurationManager.AppSettings("SqlServerStandIn.DataFolder")
            End Get
        End Property

        ''' <summary>Checks the login (uid, pwd) and opens the database named by the connection string.</summary>
        Public Overrides Sub Open()
            Dim keys As New DbConnectionStringBuilder() With {.ConnectionString = ConnectionString}
            Dim uid As String = CStr(keys("uid")), pwd As String = CStr(keys("pwd"))
            If Not KnowsLogin(uid, pwd) Then Throw New DataException("Login failed for user '" & uid & "'.")
            ChangeDatabase(CStr(keys("database")))
        End Sub

        Public Overrides Sub ChangeDatabase(ByVal name As String)
            If Not DatabaseExists(name) Then Throw New DataException("Cannot open database """ & name & """ requested by the login.")
            Close()
            Inner = OpenFile(name)
            databaseName = name
        End Sub

        Public Overrides Sub Close()
            If Inner IsNot Nothing Then Inner.Dispose()
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            Return Inner.BeginTransaction(isolationLevel)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New SqlServerStandInCommand() With {.Connection = Me}
        End Function

        Private Shared Function FileOf(ByVal name As String) As String
            Return Path.Combine(DataFolder, name.ToLowerInvariant() & ".db")
        End Function

        Friend Shared Function DatabaseExists(ByVal name As String) As Boolean
            Return String.Equals(name, "master", StringComparison.OrdinalIgnoreCase) OrElse File.Exists(FileOf(name))
        End Function

        Private Shared Function OpenFile(ByVal name As String) As SqliteConnection
            Dim conn As New SqliteConnection("Data Source=" & FileOf(name) & ";Default Timeout=30")
            conn.Open()
            If String.Equals(name, "master", StringComparison.OrdinalIgnoreCase) Then
                Using cmd As New SqliteCommand("CREATE TABLE IF NOT EXISTS syslogins (name TEXT PRIMARY KEY COLLATE NOCASE, password TEXT NOT NULL)", conn)
                    cmd.ExecuteNonQuery()
                End Using
            End If
            Return conn
        End Function

        Private Shared Function KnowsLogin(ByVal uid As String, ByVal pwd As String) As Boolean
            If String.Equals(uid, "sa", StringComparison.OrdinalIgnoreCase) Then Return pwd = ConfigurationManager.AppSettings("SqlServerStandIn.SaPassword")
            Using master As SqliteConnection = OpenFile("master"), cmd As New SqliteCommand("SELECT COUNT(*) FROM syslogins WHERE name = @name AND password = @password", master)
                cmd.Parameters.AddWithValue("@name", uid)
                cmd.Parameters.AddWithValue("@password", pwd)
                Return CLng(cmd.ExecuteScalar()) > 0
            End Using
        End Function

        Friend Shared Sub CreateDatabase(ByVal name As String)
            If DatabaseExists(name) Then Throw New DataException("Database '" & name & "' already exists.")
            OpenFile(name).Dispose()
        End Sub

        Friend Shared Sub DropDatabase(ByVal name As String)
            If Not DatabaseExists(name) Then Throw New DataException("Cannot drop the database '" & name & "', because it does not exist.")
            File.Delete(FileOf(name))
        End Sub

    End Class

    ''' <summary>A T-SQL command: rewritten into SQLite, then run by Mono.Data.Sqlite on the connection's file.</summary>
    Public Class SqlServerStandInCommand
        Inherits DbCommand

        Private ReadOnly inner As New SqliteCommand()
        Private conn As SqlServerStandInConnection

        Private Const Name As String = "(\[(?:[^\]]|\]\])*\]|\w+)"
        Private Const Literal As String = "'((?:[^']|'')*)'"

        ' T-SQL forms and their SQLite equivalents.
        Private Shared ReadOnly Rewrites As KeyValuePair(Of String, String)() = {
            New KeyValuePair(Of String, String)("\bexec(?:ute)?\s+sp_(?:grantdbaccess|addrolemember)\b[^;]*;?", ""),
            New KeyValuePair(Of String, String)("\bexec(?:ute)?\s+sp_addlogin\s+('(?:[^']|'')*')\s*,\s*('(?:[^']|'')*')", "INSERT INTO syslogins (name, password) VALUES ($1, $2)"),
            New KeyValuePair(Of String, String)("\bmaster\.\.sysprocesses\b", "(SELECT 0 AS spid, 0 AS dbid WHERE 0 = 1)"),
            New KeyValuePair(Of String, String)("\bSCOPE_IDENTITY\s*\(\s*\)", "last_insert_rowid()"),
            New KeyValuePair(Of String, String)("\bGETDATE\s*\(\s*\)", "datetime('now', 'localtime')"),
            New KeyValuePair(Of String, String)("\bint\s+IDENTITY\s*\(\s*\d+\s*,\s*\d+\s*\)\s+NOT\s+NULL\s+PRIMARY\s+KEY\b", "INTEGER NOT NULL PRIMARY KEY AUTOINCREMENT"),
            New KeyValuePair(Of String, String)("(?<![\w'])N'", "'"),
            New KeyValuePair(Of String, String)("^\s*SELECT\s+TOP\s*\(?\s*(\d+|@\w+)\s*\)?\s+(.*?);?\s*$", "SELECT $2 LIMIT $1")}

        Public Overrides Property CommandText As String

        Public Overrides Property CommandTimeout As Integer
            Get
                Return inner.CommandTimeout
            End Get
            Set(ByVal value As Integer)
                inner.CommandTimeout = value
            End Set
        End Property

        Public Overrides Property CommandType As CommandType
            Get
                Return inner.CommandType
            End Get
            Set(ByVal value As CommandType)
                inner.CommandType = value
            End Set
        End Property

        Public Overrides Property DesignTimeVisible As Boolean

        Public Overrides Property UpdatedRowSource As UpdateRowSource

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return conn
            End Get
            Set(ByVal value As DbConnection)
                conn = DirectCast(value, SqlServerStandInConnection)
            End Set
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return inner.Parameters
            End Get
        End Property

        Protected Overrides Property DbTransaction As DbTransaction
            Get
                Return inner.Transaction
            End Get
            Set(ByVal value As DbTransaction)
                inner.Transaction = DirectCast(value, SqliteTransaction)
            End Set
        End Property

        Public Overrides Sub Cancel()
            inner.Cancel()
        End Sub

        Public Overrides Sub Prepare()
            inner.Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return inner.CreateParameter()
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Return If(ToSqlite(), inner.ExecuteNonQuery(), 0)
        End Function

        Public Overrides Function ExecuteScalar() As Object
            ToSqlite()
            Return inner.ExecuteScalar()
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            ToSqlite()
            Return inner.ExecuteReader(behavior)
        End Function

        ''' <summary>
        ''' Carries out what SQLite has no statement for (USE, CREATE/DROP DATABASE, DB_ID) and rewrites
        ''' the rest into the inner command; False when nothing is left to run.
        ''' </summary>
        Private Function ToSqlite() As Boolean
            Dim sql As String = CommandText
            Dim use As Match = Regex.Match(sql, "^\s*USE\s+" & Name & "\s*;?", RegexOptions.IgnoreCase)
            If use.Success Then
                conn.ChangeDatabase(Unquote(use.Groups(1).Value))
                sql = sql.Substring(use.Length)
            End If
            Dim database As Match = Regex.Match(sql, "^\s*(CREATE|DROP)\s+DATABASE\s+" & Name & "\s*;?\s*$", RegexOptions.IgnoreCase)
            If database.Success Then
                If database.Groups(1).Value.ToUpperInvariant() = "CREATE" Then
                    SqlServerStandInConnection.CreateDatabase(Unquote(database.Groups(2).Value))
                Else
                    SqlServerStandInConnection.DropDatabase(Unquote(database.Groups(2).Value))
                End If
                sql = String.Empty
            End If
            sql = Regex.Replace(sql, "\bDB_ID\s*\(\s*" & Literal & "\s*\)", Function(m) If(SqlServerStandInConnection.DatabaseExists(m.Groups(1).Value.Replace("''", "'")), "1", "NULL"), RegexOptions.IgnoreCase)
            For Each rewrite In Rewrites
                sql = Regex.Replace(sql, rewrite.Key, rewrite.Value, RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            Next
            If Regex.IsMatch(sql, "\bCREATE\s+TABLE\b", RegexOptions.IgnoreCase) Then
                ' SQL Server compares text without regard to case (its default collation); SQLite does not.
                sql = Regex.Replace(sql, "(?<=[\]\w]\s+)n?(?:var)?(?:char|text)\b(\s*\(\s*\d+\s*\))?", "$0 COLLATE NOCASE", RegexOptions.IgnoreCase)
            End If
            inner.Connection = conn.Inner
            inner.CommandText = sql
            Return sql.Trim().Length > 0
        End Function

        Private Shared Function Unquote(ByVal name As String) As String
            Return If(name.StartsWith("["), name.Substring(1, name.Length - 2).Replace("]]", "]"), name)
        End Function

    End Class

End Namespace
