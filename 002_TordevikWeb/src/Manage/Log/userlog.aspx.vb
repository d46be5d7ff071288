' Lists the users' log a page at a time, filtered by a search type and key kept in the address,
' and deletes single or checked entries. The first request restores the filter and binds page 1,
' unless page= is present and the pager binds instead. Searching redirects, so a new search starts
' on page 1.
Namespace Manage.Log

    ''' <summary>~/admin/Log/userlog.aspx?type=T&amp;key=K&amp;page=N: the users' log, searched by user name (0), title (1) or content (2).</summary>
    Public Class userlog
        Inherits Base

        Protected WithEvents btnDelete As LinkButton
        Protected WithEvents btnSearch As WebControls.Button
        Protected WithEvents drpSearchType As DropDownList
        Protected WithEvents grdUserLog As Tordevik.Control.GridView
        Protected WithEvents txtKey As WebControls.TextBox
        Protected WithEvents userLogPage As Wuqi.Webdiyer.AspNetPager

        Private ReadOnly logs As New Tordevik.LogModule.BLL.UserLogs()

        Private Sub userlog_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then
                ' With no type in the address, the search is by user name (0).
                drpSearchType.SelectedValue = If(Request.QueryString("type"), "0")
                txtKey.Text = Request.QueryString("key")
                If Request.QueryString("page") Is Nothing Then BindLogs(1)
            End If
        End Sub

        Private Sub BindLogs(ByVal pageIndex As Integer)
            Dim count As Integer
            ' count is read after the call to give the pager its total of matching entries.
            grdUserLog.DataSource = logs.GetUserLogs(CInt(drpSearchType.SelectedValue), txtKey.Text, pageIndex, userLogPage.PageSize, count)
            grdUserLog.DataBind()
            userLogPage.RecordCount = count
        End Sub

        Protected Sub userLogPage_PageChanging(ByVal src As Object, ByVal e As Wuqi.Webdiyer.PageChangingEventArgs)
            BindLogs(e.NewPageIndex)
        End Sub

        Protected Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' The key is URL-encoded so any text survives in the address.
            Response.Redirect("userlog.aspx?type=" & drpSearchType.SelectedValue & "&key=" & Server.UrlEncode(txtKey.Text))
        End Sub

        Protected Sub grdUserLog_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            Dim log As DataRowView = e.Row.DataItem
            ' Title is encoded as HTML. IsManage and Result are booleans, shown as 后台/前台 and
            ' 成功/失败.
            CType(e.Row.FindControl("literalTitle"), Literal).Text = Server.HtmlEncode(log("Title"))
            CType(e.Row.FindControl("literalIsManage"), Literal).Text = If(log("IsManage"), "后台", "前台")
            CType(e.Row.FindControl("literalResult"), Literal).Text = If(log("Result"), "成功", "失败")
            CType(e.Row.FindControl("hyperLinkView"), HyperLink).NavigateUrl = "viewuserloginfo.aspx?id=" & log("LogId")
            ' The delete button carries the LogId, which grdUserLog_RowCommand deletes.
            CType(e.Row.FindControl("btnDel"), LinkButton).CommandArgument = log("LogId")
        End Sub

        Protected Sub grdUserLog_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            If e.CommandName <> "DelItem" Then Return
            logs.Delete(CInt(e.CommandArgument))
            BindLogs(userLogPage.CurrentPageIndex)
        End Sub

        Protected Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Each checked row's key is turned into an id with CInt.
            For Each key As Object In CheckedKeys(grdUserLog)
                logs.Delete(CInt(key))
            Next
            ' Both kinds of deletion rebind the page the user was on, with the same filter.
            BindLogs(userLogPage.CurrentPageIndex)
        End Sub

    End Class

End Namespace
