' Lists one user's score changes in a grid, cut down to the page that the pager points at. The
' same handler runs on load and on a page change, and it fetches the whole log each time. The row
' handler then turns each row's ScoreType and IsSystem into text.
Namespace Manage.Users

    ''' <summary>~/admin/Users/viewscore.aspx?userId=N: the changes of the user's scores, a page at a time.</summary>
    Public Class viewscore
        Inherits Base

        Protected WithEvents LiteralCue As Literal
        Protected WithEvents grdscoreLog As Tordevik.Control.GridView
        Protected WithEvents literalUsername As Literal
        Protected WithEvents scoreLogPage As Wuqi.Webdiyer.AspNetPager

        ''' <summary>Shows the page of the log that the pager holds, on load and when it turns to another page.</summary>
        Private Sub viewscore_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load, scoreLogPage.PageChanging
            Dim user = New Tordevik.MembershipModule.BLL.Users().GetUserInfo(GetInt("userId", 0))
            If user Is Nothing Then ShowMessage("用户不存在", "没有这个用户。", "list.aspx")
            literalUsername.Text = HttpUtility.HtmlEncode(user.UserName)
            Dim logs As DataTable = New Tordevik.MembershipModule.BLL.Users().GetScoreLogs(user.UserId)
            scoreLogPage.RecordCount = logs.Rows.Count
            If logs.Rows.Count = 0 Then LiteralCue.Text = "没有积分记录。"
            ' The pager's index starts at 1 and is clamped to the page count: with 45 rows, 20 to
            ' a page and index 5, the page is 3, so first is 40 and rows 40 to 44 stay.
            Dim first As Integer = (Math.Min(scoreLogPage.CurrentPageIndex, scoreLogPage.PageCount) - 1) * scoreLogPage.PageSize
            ' Walking backwards keeps the rows not yet visited from shifting when one is removed;
            ' with no rows the loop does nothing.
            For i As Integer = logs.Rows.Count - 1 To 0 Step -1
                If i < first OrElse i >= first + scoreLogPage.PageSize Then logs.Rows.RemoveAt(i)
            Next
            grdscoreLog.DataSource = logs
            grdscoreLog.DataBind()
        End Sub

        Protected Sub grdscoreLog_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            Dim row As DataRowView = CType(e.Row.DataItem, DataRowView)
            Dim scoreType As Integer = CInt(row("ScoreType"))
            ' ScoreType 0 shows the bare name, and any other number is appended to it, so 3 shows
            ' 积分3.
            CType(e.Row.FindControl("LiteralScoreName"), Literal).Text = If(scoreType = 0, "积分", "积分" & scoreType)
            ' A true IsSystem shows 否 and a false one shows 是.
            CType(e.Row.FindControl("LiteralIsSystem"), Literal).Text = If(CBool(row("IsSystem")), "否", "是")
        End Sub

    End Class

End Namespace
