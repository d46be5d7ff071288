''' <summary>The tests that need an installed site: they share one <see cref="InstalledSite"/>.</summary>
<CollectionDefinition("site")>
Public Class SiteCollection
    Implements ICollectionFixture(Of InstalledSite)
End Class

''' <summary>
''' Installs the started site once through /install/setup.aspx, as a person does: the folder check,
''' the database (first with a wrong sa password, whose page is kept, then with the right one and a
''' new database user), then the administrator and the site title.
''' </summary>
Public Class InstalledSite

    Public Const SetupPath As String = "install/setup.aspx"
    Public Const Catalog As String = "tordevik"
    Public Const DbUser As String = "tordevik_web"
    Public Const SiteTitle As String = "Tordevik test site"
    ''' <summary>What the installer says once the site is installed.</summary>
    Public Const Refusal As String = "安装模式已禁用"

    Public ReadOnly Property AdminName As String = "admin"
    Public ReadOnly Property AdminPassword As String = "Admin-Pass-1"
    ''' <summary>The folder of the started site (env TORDEVIK_SITE_DIR, else out/site).</summary>
    Public ReadOnly Property SiteDir As String = If(Environment.GetEnvironmentVariable("TORDEVIK_SITE_DIR"),
        IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../out/site")))
    ''' <summary>The stand-in's sa password (env TORDEVIK_SA_PASSWORD, as the start).</summary>
    Public ReadOnly Property SaPassword As String = If(Environment.GetEnvironmentVariable("TORDEVIK_SA_PASSWORD"), "Sa-Pass-1")
    ''' <summary>The page that a wrong sa password gave at step 2.</summary>
    Public ReadOnly Property WrongPasswordPage As String
    ''' <summary>The page that ended the install.</summary>
    Public ReadOnly Property InstalledPage As String

    Public Sub New()
        Dim client As New SiteClient()
        client.Get(SetupPath)
        client.PostBack(SetupPath, Nothing, "btnNext0")
        client.PostBack(SetupPath, Nothing, "Button1")
        WrongPasswordPage = client.PostBack(SetupPath, DatabaseFields("not-" & SaPassword), "Button2")
        Assert.Equal(3, StepOf(client.PostBack(SetupPath, DatabaseFields(SaPassword), "Button2")))
        WaitForRestart(True)
        InstalledPage = client.PostBack(SetupPath, New Dictionary(Of String, String) From {
            {"admin_username", AdminName}, {"admin_password", AdminPassword}, {"site_title", SiteTitle}, {"site_domain", "/"}}, "Button3")
        Assert.Equal(4, StepOf(InstalledPage))
    End Sub

    ''' <summary>The database step's fields: with <paramref name="createDatabase"/> False, the installer's box to create the database is cleared.</summary>
    Public Shared Function DatabaseFields(saPassword As String, Optional catalogName As String = Catalog, Optional createDatabase As Boolean = True) As Dictionary(Of String, String)
        Return New Dictionary(Of String, String) From {
            {"db_server", "(local)"}, {"db_manager_userid", "sa"}, {"db_manager_password", saPassword},
            {"db_initial_catalog", catalogName}, {"db_userid", DbUser}, {"db_password", "Db-Pass-1"}, {"db_createdb", createDatabase.ToString()}}
    End Function

    ''' <summary>Saving web.config restarts the site, and Mono loses a request that comes while it restarts:
    ''' like a person filling in the next step, go on once the site answers again (refusing a new install when
    ''' <paramref name="installed"/>, else at the installer's first step) and still does two seconds later, when the restart is over.</summary>
    Public Shared Sub WaitForRestart(installed As Boolean)
        Dim answers = 0
        For attempt = 1 To 60
            Threading.Thread.Sleep(500)
            Dim html = New SiteClient().Get(SetupPath)
            answers = If(If(installed, html.Contains(Refusal), StepOf(html) = 0), answers + 1, 0)
            If answers = 4 Then Exit For
        Next
    End Sub

    ''' <summary>The installer's step that a page shows: its menu marks the current step "onclick".</summary>
    Public Shared Function StepOf(html As String) As Integer
        Dim steps = Text.RegularExpressions.Regex.Matches(html, "(onclick)?""><a >[^<]*</a>")
        Return steps.Cast(Of Text.RegularExpressions.Match)().ToList().FindIndex(Function(m) m.Groups(1).Success)
    End Function

    ''' <summary>A browser session in which the administrator has signed in on admin/login.aspx.</summary>
    Public Function AdminClient() As SiteClient
        Dim client As New SiteClient()
        ShellTests.SignIn(client, AdminName, AdminPassword, Function(code) code)
        Return client
    End Function

    ''' <summary>The site's web.config as it is now.</summary>
    Public Function WebConfig() As Xml.Linq.XDocument
        Return Xml.Linq.XDocument.Load(IO.Path.Combine(SiteDir, "web.config"))
    End Function

    ''' <summary>The first value that a query (parameters @p0, @p1, ...) gives on the installed database,
    ''' read from the SQL Server stand-in's file for it.</summary>
    Public Function Scalar(sql As String, ParamArray values() As Object) As Object
        Return RunSql(Catalog, sql, ";Read Only=True", values)
    End Function

    ''' <summary>Runs SQLite SQL (parameters @p0, @p1, ...) on the installed database, to write there what the tests need
    ''' that no page of theirs writes; returns the first value it gives.</summary>
    Public Function Execute(sql As String, ParamArray values() As Object) As Object
        Return RunSql(Catalog, sql, "", values)
    End Function

    ''' <summary>The first value that a query gives on another database of the stand-in.</summary>
    Public Function ScalarIn(catalogName As String, sql As String, ParamArray values() As Object) As Object
        Return RunSql(catalogName, sql, ";Read Only=True", values)
    End Function

    ''' <summary>The SQL Server stand-in's file for a database.</summary>
    Public Function DatabaseFile(catalogName As String) As String
        Dim folder = WebConfig().Descendants("add").First(Function(a) CStr(a.Attribute("key")) = "SqlServerStandIn.DataFolder").Attribute("value").Value
        Return IO.Path.Combine(folder, catalogName & ".db")
    End Function

    Private Function RunSql(catalogName As String, sql As String, options As String, values() As Object) As Object
        Using conn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & DatabaseFile(catalogName) & options),
              cmd As New Mono.Data.Sqlite.SqliteCommand(sql, conn)
            conn.Open()
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

End Class
