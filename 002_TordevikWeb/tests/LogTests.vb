''' <summary>The Log pages: the users' log (which the sign-in writes, signed in or refused) and the system log (which the site's unhandled errors write), listed, searched, viewed, exported and deleted.</summary>
<Collection("site")>
Public Class LogTests

    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    <Fact>
    Public Sub UserLogListsSearchesViewsAndDeletesTheSignIn()
        Dim client = site.AdminClient()
        ' AdminClient has just signed in, which writes a user-log row; MAX picks that newest
        ' entry.
        Dim logId = CLng(site.Scalar("SELECT MAX(LogId) FROM tordevik_UserLogs WHERE UserName = @p0", site.AdminName))
        Dim list = client.Get("admin/Log/userlog.aspx?type=0&key=" & site.AdminName)
        Assert.Contains("viewuserloginfo.aspx?id=" & logId & """", list)
        ' A key that matches no user lists no entries, so no view links appear.
        Assert.DoesNotContain("viewuserloginfo.aspx", client.Get("admin/Log/userlog.aspx?type=0&key=nobody-" & Guid.NewGuid().ToString("N")))

        Dim view = client.Get("admin/Log/viewuserloginfo.aspx?id=" & logId)
        Assert.Contains(site.AdminName, view)
        ' The entry records a back-end (后台) sign-in.
        Assert.Contains("后台", view)
        ' Deleting from the view page returns to the user-log list.
        client.PostBack("admin/Log/viewuserloginfo.aspx?id=" & logId, Nothing, "btnDel")
        Assert.EndsWith("/admin/Log/userlog.aspx", client.LastUrl)
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_UserLogs WHERE LogId = @p0", logId))
    End Sub

    <Fact>
    Public Sub SystemLogListsByTypeExportsTheCheckedAndDeletes()
        Dim marker = "error " & Guid.NewGuid().ToString("N")
        ' Entries are inserted directly with the same marker: type 3 (error) and type 2, so the
        ' type filter can be seen to separate them.
        Dim errorId = AddSystemLog(3, marker)
        Dim warningId = AddSystemLog(2, marker)
        Dim client = site.AdminClient()
        Dim errors = client.Get("admin/Log/systemlog.aspx?type=3&key=" & marker)
        Assert.Contains("viewsysloginfo.aspx?id=" & errorId & """", errors)
        Assert.DoesNotContain("viewsysloginfo.aspx?id=" & warningId & """", errors)
        ' The view page opens an entry by id, whatever its type.
        Assert.Contains(marker, client.Get("admin/Log/viewsysloginfo.aspx?id=" & warningId))

        ' type=0 lists every type, so both entries show here.
        Dim path = "admin/Log/systemlog.aspx?type=0&key=" & marker
        Dim list = client.Get(path)
        ' The checkbox name is taken from the row whose next cell holds errorId.
        Dim checkBox = Regex.Match(list, "name=""([^""]+)""[^>]*/>\s*</td>\s*<td[^>]*>" & errorId & "<").Groups(1).Value
        ' The export button's full $-joined unique id is read from the page. The response is CSV
        ' with quoted cells, e.g. "12","错误".
        Dim csv = client.PostBack(path, New Dictionary(Of String, String) From {{checkBox, "on"}}, eventTarget:=Regex.Match(list, "[\w$]+\$btnOutChek").Value)
        Assert.Contains("""" & errorId & """,""错误""", csv)
        Assert.DoesNotContain("""" & warningId & """", csv)

        ' The list is fetched again so the delete posts back from a fresh page.
        list = client.Get(path)
        client.PostBack(path, New Dictionary(Of String, String) From {{checkBox, "on"}}, eventTarget:=Regex.Match(list, "[\w$]+\$btnDelete").Value)
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_SystemLogs WHERE LogId = @p0", errorId))
        Assert.Equal(1L, site.Scalar("SELECT COUNT(*) FROM tordevik_SystemLogs WHERE LogId = @p0", warningId))
    End Sub

    <Fact>
    Public Sub UnhandledErrorAndFailedSignInAreLogged()
        ' A fresh query string makes the logged Url unique, so the error's row is found by it.
        Dim page = "/admin/login.aspx?" & Guid.NewGuid().ToString("N")
        Dim visitor As New SiteClient()
        ' An invalid __VIEWSTATE makes the page fail with status 500, which the site logs as type
        ' 3.
        visitor.PostBack(page, New Dictionary(Of String, String) From {{"__VIEWSTATE", "not a view state"}})
        Assert.Equal(HttpStatusCode.InternalServerError, visitor.LastStatus)
        Dim logId = site.Scalar("SELECT LogId FROM tordevik_SystemLogs WHERE LogType = 3 AND Url = @p0", page)
        Dim client = site.AdminClient()
        ' The listed row shows id, 错误 (error), a time, the URL and 127.0.0.1. The key
        ' FormatException finds it because the entry's content names that exception.
        Assert.Matches(">" & logId.ToString() & "</td><td[^>]*>\s*错误\s*</td><td[^>]*>[^<]*</td><td>" & Regex.Escape(page) & "</td><td[^>]*>127.0.0.1</td>", client.Get("admin/Log/systemlog.aspx?type=3&key=FormatException"))
        Assert.Contains("FormatException", client.Get("admin/Log/viewsysloginfo.aspx?id=" & logId.ToString()))

        Dim name = "nobody" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' A failed back-end sign-in with an unknown name is listed with 失败 (failed).
        ShellTests.SignIn(New SiteClient(), name, "wrong", Function(code) code)
        Assert.Matches(">" & name & "</td><td[^>]*>\s*后台\s*</td><td[^>]*>\s*失败\s*</td>", client.Get("admin/Log/userlog.aspx?type=0&key=" & name))
    End Sub

    ''' <summary>An entry of the system log, of any type; its id.</summary>
    Private Function AddSystemLog(logType As Integer, content As String) As Long
        ' The INSERT yields no row, so the scalar returned is the SELECT's last_insert_rowid(),
        ' the new LogId.
        Return CLng(site.Execute("INSERT INTO tordevik_SystemLogs (LogType, Url, Ip, Content) VALUES (@p0, '/default.aspx', '127.0.0.1', @p1); SELECT last_insert_rowid()", logType, content))
    End Function

End Class
