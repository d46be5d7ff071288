' Shows one entry of the users' log on the first request and deletes it on request, returning to
' the list. It mirrors viewsysloginfo for the users' log.
Namespace Manage.Log

    ''' <summary>~/admin/Log/viewuserloginfo.aspx?id=N: an entry of the users' log, which may be deleted.</summary>
    Public Class viewuserloginfo
        Inherits Base

        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents btnDel As Tordevik.Control.Button
        Protected WithEvents labContent As Literal
        Protected WithEvents labID As Literal
        Protected WithEvents labIP As Literal
        Protected WithEvents labManage As Literal
        Protected WithEvents labTime As Literal
        Protected WithEvents labTitle As Literal
        Protected WithEvents labType As Literal
        Protected WithEvents labUser As Literal

        Private Sub viewuserloginfo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            ' Val turns a missing or non-numeric id into 0.
            Dim log As DataRow = New Tordevik.LogModule.BLL.UserLogs().GetUserLog(Val(Request.QueryString("id")))
            If log Is Nothing Then
                ' An id with no entry shows a message that leads back to userlog.aspx.
                ShowMessage("错误", "该日志不存在。", "userlog.aspx")
                Return
            End If
            labID.Text = log("LogId")
            labTitle.Text = Server.HtmlEncode(log("Title"))
            labContent.Text = Server.HtmlEncode(log("Content"))
            labUser.Text = Server.HtmlEncode(log("UserName"))
            labManage.Text = If(log("IsManage"), "后台", "前台")
            ' labType shows the Result flag as 成功 or 失败, the same wording as the list.
            labType.Text = If(log("Result"), "成功", "失败")
            ' This log's time column is LogDate, not LogTime as in the system log.
            labTime.Text = CDate(log("LogDate")).ToString("yyyy-MM-dd HH:mm:ss")
            labIP.Text = Server.HtmlEncode(log("Ip"))
        End Sub

        Protected Sub btnDel_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' The id is read again from the query string, which the postback keeps.
            Call New Tordevik.LogModule.BLL.UserLogs().Delete(Val(Request.QueryString("id")))
            Response.Redirect("userlog.aspx")
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("userlog.aspx")
        End Sub

    End Class

End Namespace
