Namespace Tordevik.Data

    Public Enum DatabaseType
        SqlServer
    End Enum

    ''' <summary>
    ''' Data access on one connection string. Connections come from the provider that the appSetting
    ''' SqlServerProviderName names, so the code never names a provider itself.
    ''' </summary>
    Public Class Database

        Private ReadOnly connectionString As String

        ''' <summary>The database of the connection string named tordevik.</summary>
        Public Sub New()
            Me.New(DatabaseType.SqlServer, ConfigurationManager.ConnectionStrings("tordevik").ConnectionString)
        End Sub

        Public Sub New(ByVal type As DatabaseType, ByVal connectionString As String)
            Me.connectionString = connectionString
        End Sub

        Private Shared ReadOnly Property Factory As DbProviderFactory
            Get
                Return DbProviderFactories.GetFactory(ConfigurationManager.AppSettings("SqlServerProviderName"))
            End Get
        End Property

        Public Function CreateConnection(ByVal open As Boolean) As DbConnection
            Dim conn As DbConnection = Factory.CreateConnection()
            conn.ConnectionString = connectionString
            If open Then conn.Open()
            Return conn
        End Function

        Public Function GetConnection(ByVal open As Boolean) As DbConnection
            Return CreateConnection(open)
        End Function

        Public Function GetSqlStringCommand(ByVal sql As String) As DbCommand
            Dim cmd As DbCommand = Factory.CreateCommand()
            cmd.CommandText = sql
            Return cmd
        End Function

        Public Function CustomSql(ByVal sql As String) As CustomSqlBuilder
            Return New CustomSqlBuilder(Me, GetSqlStringCommand(sql))
        End Function

    End Class

    ''' <summary>One SQL text with its parameters, run on a connection of its own.</summary>
    Public Class CustomSqlBuilder

        Private ReadOnly db As Database
        Private ReadOnly cmd As DbCommand

        Friend Sub New(ByVal db As Database, ByVal cmd As DbCommand)
            Me.db = db
            Me.cmd = cmd
        End Sub

        ''' <summary>Adds a value for @name (written with or without the @).</summary>
        Public Function AddInputParameter(ByVal name As String, ByVal value As Object) As CustomSqlBuilder
            Dim p As DbParameter = cmd.CreateParameter()
            p.ParameterName = If(name.StartsWith("@"), name, "@" & name)
            p.Value = If(value, DBNull.Value)
            cmd.Parameters.Add(p)
            Return Me
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using conn As DbConnection = db.CreateConnection(True)
                cmd.Connection = conn
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function ToScalar() As Object
            Using conn As DbConnection = db.CreateConnection(True)
                cmd.Connection = conn
                Return cmd.ExecuteScalar()
            End Using
        End Function

        ''' <summary>A reader that closes its connection when it is closed.</summary>
        Public Function ToDataReader() As IDataReader
            cmd.Connection = db.CreateConnection(True)
            Return cmd.ExecuteReader(CommandBehavior.CloseConnection)
        End Function

        Public Function ToDataTable() As DataTable
            Dim table As New DataTable()
            Using reader As IDataReader = ToDataReader()
                table.Load(reader)
            End Using
            Return table
        End Function

    End Class

End Namespace
