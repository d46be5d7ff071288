' Shows one system-log entry on the first request and deletes it on request; either way the user
' goes back to the list.
Namespace Manage

    ''' <summary>~/admin/Log/viewsysloginfo.aspx?id=N: an entry of the system log, which may be deleted.</summary>
    Public Class viewsysloginfo
        Inherits Base

        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents btnDel As Tordevik.Control.Button
        Protected WithEvents labContent As Literal
        Protected WithEvents labID As Literal
        Protected WithEvents labTime As Literal
        Protected WithEvents labType As Literal
        Protected WithEvents labUrl As Literal

        Private Sub viewsysloginfo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            ' Val reads a missing or non-numeric id as 0.
            Dim log As DataRow = New Tordevik.LogModule.BLL.SystemLogs().GetSystemLog(Val(Request.QueryString("id")))
            If log Is Nothing Then
                ' An id with no entry shows a message that leads back to the list.
                ShowMessage("错误", "该日志不存在。", "systemlog.aspx")
                Return
            End If
            labID.Text = log("LogId")
            ' Uses the list page's TypeNames, so the names match the list.
            labType.Text = Manage.Log.systemlog.TypeNames(log("LogType"))
            labTime.Text = CDate(log("LogTime")).ToString("yyyy-MM-dd HH:mm:ss")
            ' Url and Content are HTML-encoded, since Literals write their text as it is.
            labUrl.Text = Server.HtmlEncode(log("Url"))
            labContent.Text = Server.HtmlEncode(log("Content"))
        End Sub

        Protected Sub btnDel_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' The id is read from the query string again, because the address keeps it across the
            ' postback.
            Call New Tordevik.LogModule.BLL.SystemLogs().Delete(Val(Request.QueryString("id")))
            Response.Redirect("systemlog.aspx")
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("systemlog.aspx")
        End Sub

    End Class

End Namespace
