' Stands in for Microsoft SQL Server, the database server the product runs on (reached through a
' DbProviderFactory that takes SqlClient connection strings). No SQL Server runs here: each database
' is a SQLite file in the folder of appSetting SqlServerStandIn.DataFolder, worked by Mono.Data.Sqlite.
' Logins: sa with appSetting SqlServerStandIn.SaPassword, and those made by sp_addlogin (kept in the
' master database's syslogins); any other name or password is refused. Every login reaches every
' database, so sp_grantdbaccess and sp_addrolemember change nothing. The T-SQL that the project's SQL
' uses is rewritten into SQLite as it runs (see SqlServerStandInCommand); identity columns are written
' "int IDENTITY(1,1) NOT NULL PRIMARY KEY". Its readers report the columns of a table on the outer side of an
' outer join as ones that may be empty, as SQL Server does (see SqlServerStandInReader).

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

        ''' <summary>
        ''' SqlConnection reports the SQL Server version; this gives the version of the SQLite
        ''' library.
        ''' </summary>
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
            ' SqlCommand.ExecuteNonQuery gives -1 for statements that change no rows, such as USE
            ' or CREATE DATABASE. This gives 0 when nothing is left to run, and otherwise SQLite's
            ' count.
            Return If(ToSqlite(), inner.ExecuteNonQuery(), 0)
        End Function

        Public Overrides Function ExecuteScalar() As Object
            ToSqlite()
            Return inner.ExecuteScalar()
        End Function

        Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
            ToSqlite()
            Return New SqlServerStandInReader(inner.ExecuteReader(behavior), OuterTables(inner.CommandText))
        End Function

        ''' <summary>The tables on the outer side of the outer joins of <paramref name="sql"/>: those after LEFT or FULL JOIN,
        ''' and those before the last RIGHT or FULL JOIN.</summary>
        Private Shared Function OuterTables(ByVal sql As String) As HashSet(Of String)
            Dim before As String = Regex.Match(sql, "^.*\b(?:RIGHT|FULL)\s+(?:OUTER\s+)?JOIN\b", RegexOptions.IgnoreCase Or RegexOptions.Singleline).Value
            Return New HashSet(Of String)(Regex.Matches(sql, "\b(?:LEFT|FULL)\s+(?:OUTER\s+)?JOIN\s+" & Name, RegexOptions.IgnoreCase).Cast(Of Match)().
                Concat(Regex.Matches(before, "\b(?:FROM|JOIN)\s+" & Name, RegexOptions.IgnoreCase).Cast(Of Match)()).Select(Function(m) Unquote(m.Groups(1).Value)), StringComparer.OrdinalIgnoreCase)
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
            ' SQL Server's DB_ID gives each database its own number; here every existing database
            ' gives 1.
            sql = Regex.Replace(sql, "\bDB_ID\s*\(\s*" & Literal & "\s*\)", Function(m) If(SqlServerStandInConnection.DatabaseExists(m.Groups(1).Value.Replace("''", "'")), "1", "NULL"), RegexOptions.IgnoreCase)
            ' Some rewrites differ from SQL Server. SCOPE_IDENTITY becomes last_insert_rowid(), a
            ' 64-bit integer, where SQL Server returns a decimal. GETDATE becomes SQLite's
            ' datetime text in whole seconds, where SQL Server keeps fractions of a second.
            ' master..sysprocesses always reads as empty here, and TOP is rewritten only at the
            ' very start of the statement, not in subqueries.
            For Each rewrite In Rewrites
                sql = Regex.Replace(sql, rewrite.Key, rewrite.Value, RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            Next
            ' SQLite's NOCASE folds only the ASCII letters A to Z, so, unlike SQL Server's
            ' case-insensitive collations, other letters still compare by case.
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

    ''' <summary>A reader of the stand-in: the rows as SQLite reads them, and a schema table whose columns of a table on the
    ''' outer side of an outer join may be empty (AllowDBNull), whatever the table's NOT NULL, as SQL Server reports them.</summary>
    Public Class SqlServerStandInReader
        Inherits DbDataReader

        Private ReadOnly inner As DbDataReader
        Private ReadOnly outerTables As HashSet(Of String)

        Friend Sub New(ByVal inner As DbDataReader, ByVal outerTables As HashSet(Of String))
            Me.inner = inner
            Me.outerTables = outerTables
        End Sub

        Public Overrides Function GetSchemaTable() As DataTable
            Dim schema As DataTable = inner.GetSchemaTable()
            For Each column As DataRow In schema.Rows
                If outerTables.Contains(column("BaseTableName").ToString()) Then column("AllowDBNull") = True
            Next
            Return schema
        End Function

        Public Overrides Sub Close()
            inner.Close()
        End Sub

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return inner.Depth
            End Get
        End Property

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return inner.FieldCount
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return inner.HasRows
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return inner.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return inner.RecordsAffected
            End Get
        End Property

        Public Overrides Default ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return inner(ordinal)
            End Get
        End Property

        Public Overrides Default ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return inner(name)
            End Get
        End Property

        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return inner.GetBoolean(ordinal)
        End Function

        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return inner.GetByte(ordinal)
        End Function

        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer As Byte(), ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return inner.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return inner.GetChar(ordinal)
        End Function

        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer As Char(), ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return inner.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function

        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return inner.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As DateTime
            Return inner.GetDateTime(ordinal)
        End Function

        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return inner.GetDecimal(ordinal)
        End Function

        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return inner.GetDouble(ordinal)
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return inner.GetEnumerator()
        End Function

        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Return inner.GetFieldType(ordinal)
        End Function

        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return inner.GetFloat(ordinal)
        End Function

        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return inner.GetGuid(ordinal)
        End Function

        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return inner.GetInt16(ordinal)
        End Function

        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return inner.GetInt32(ordinal)
        End Function

        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return inner.GetInt64(ordinal)
        End Function

        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return inner.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Return inner.GetOrdinal(name)
        End Function

        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return inner.GetString(ordinal)
        End Function

        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Return inner.GetValue(ordinal)
        End Function

        Public Overrides Function GetValues(ByVal values As Object()) As Integer
            Return inner.GetValues(values)
        End Function

        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return inner.IsDBNull(ordinal)
        End Function

        Public Overrides Function NextResult() As Boolean
            Return inner.NextResult()
        End Function

        Public Overrides Function Read() As Boolean
            Return inner.Read()
        End Function

    End Class

End Namespace
