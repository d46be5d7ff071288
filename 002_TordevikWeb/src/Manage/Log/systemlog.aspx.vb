' Lists the system log a page at a time, filtered by a type and a search key carried in the
' address, and deletes or exports entries. The first request restores the filter into the
' controls. It then binds page 1, or leaves binding to the pager's PageChanging when page= is
' present. Deletions rebind the current page, and exports replace the page with a CSV of all
' entries or of the checked ones.
Namespace Manage.Log

    ''' <summary>~/admin/Log/systemlog.aspx?type=T&amp;key=K&amp;page=N: the system log, of one type (1 information, 2 warning, 3 error) or all (0), searched in its content; exported as a CSV file.</summary>
    Public Class systemlog
        Inherits Base

        Protected WithEvents LogPage As Wuqi.Webdiyer.AspNetPager
        Protected WithEvents btnDelete As LinkButton
        Protected WithEvents btnOut As LinkButton
        Protected WithEvents btnOutChek As LinkButton
        Protected WithEvents btnSearch As WebControls.Button
        Protected WithEvents drpSearchType As DropDownList
        Protected WithEvents grdLog As WebControls.GridView
        Protected WithEvents txtKey As WebControls.TextBox

        ''' <summary>
        ''' Indexed by LogType; index 0 holds no name. viewsysloginfo shares it as well.
        ''' </summary>
        Friend Shared ReadOnly TypeNames() As String = {"", "信息", "警告", "错误"}
        Private ReadOnly logs As New Tordevik.LogModule.BLL.SystemLogs()

        Private Sub systemlog_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then
                ' With no type in the address, 0 is selected.
                drpSearchType.SelectedValue = If(Request.QueryString("type"), "0")
                txtKey.Text = Request.QueryString("key")
                If Request.QueryString("page") Is Nothing Then BindLogs(1)
            End If
        End Sub

        Private Sub BindLogs(ByVal pageIndex As Integer)
            Dim count As Integer
            ' count is read back after the call and gives the pager its total, from which it works
            ' out the page count.
            grdLog.DataSource = logs.GetSystemLogs(CInt(drpSearchType.SelectedValue), txtKey.Text, pageIndex, LogPage.PageSize, count)
            grdLog.DataBind()
            LogPage.RecordCount = count
        End Sub

        Protected Sub LogPage_PageChanging(ByVal src As Object, ByVal e As Wuqi.Webdiyer.PageChangingEventArgs)
            BindLogs(e.NewPageIndex)
        End Sub

        Protected Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Redirecting without page= starts the new search on page 1 and keeps the filter in
            ' the address.
            Response.Redirect("systemlog.aspx?type=" & drpSearchType.SelectedValue & "&key=" & Server.UrlEncode(txtKey.Text))
        End Sub

        Protected Sub grdLog_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            Dim log As DataRowView = e.Row.DataItem
            ' LogType indexes TypeNames directly, so it must lie between 0 and 3.
            CType(e.Row.FindControl("literalType"), Literal).Text = TypeNames(log("LogType"))
            CType(e.Row.FindControl("hyperLinkView"), HyperLink).NavigateUrl = "viewsysloginfo.aspx?id=" & log("LogId")
            ' The delete button carries the LogId itself, which grdLog_RowCommand then deletes.
            CType(e.Row.FindControl("btnDel"), LinkButton).CommandArgument = log("LogId")
        End Sub

        Protected Sub grdLog_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            If e.CommandName <> "DelItem" Then Return
            logs.Delete(CInt(e.CommandArgument))
            ' Rebinds the page the user was on.
            BindLogs(LogPage.CurrentPageIndex)
        End Sub

        Protected Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs)
            For Each logId As Integer In CheckedIds()
                logs.Delete(logId)
            Next
            BindLogs(LogPage.CurrentPageIndex)
        End Sub

        Protected Sub btnOut_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Exports with no id list, whereas btnOutChek_Click passes the checked ids.
            Export(logs.GetSystemLogs(Nothing))
        End Sub

        Protected Sub btnOutChek_Click(ByVal sender As Object, ByVal e As EventArgs)
            Export(logs.GetSystemLogs(CheckedIds()))
        End Sub

        Private Function CheckedIds() As List(Of Integer)
            Return CheckedKeys(grdLog).ConvertAll(Function(key) CInt(key))
        End Function

        ''' <summary>Sends the entries as a CSV file (UTF-8), a line an entry.</summary>
        Private Sub Export(ByVal table As DataTable)
            Dim csv As New StringBuilder("编号,类别,日志时间,页面位置,IP地址,日志内容" & vbCrLf)
            For Each log As DataRow In table.Rows
                ' Each field is quoted, with inner quotes doubled: say "hi" becomes "say ""hi""".
                ' This way commas and quotes in Url or Content stay inside their column.
                csv.Append(String.Join(",", {log("LogId").ToString(), TypeNames(log("LogType")), CDate(log("LogTime")).ToString("yyyy-MM-dd HH:mm:ss"), log("Url"), log("Ip"), log("Content")}.
                    Select(Function(value) """" & value.ToString().Replace("""", """""") & """"))).Append(vbCrLf)
            Next
            ' Drops any output buffered so far, so the file holds only the CSV.
            Response.Clear()
            Response.ContentType = "text/csv"
            Response.ContentEncoding = Encoding.UTF8
            Response.AddHeader("Content-Disposition", "attachment; filename=systemlog.csv")
            ' The UTF-8 preamble leads the file, so readers that look for it decode the Chinese
            ' header and content as UTF-8.
            Response.BinaryWrite(Encoding.UTF8.GetPreamble())
            Response.Write(csv.ToString())
            ' Ends the response so nothing of the page follows the CSV.
            Response.End()
        End Sub

    End Class

End Namespace
