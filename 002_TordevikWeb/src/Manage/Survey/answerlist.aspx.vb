' Pages through one survey's answer sheets and lets each be opened or deleted, or the checked ones
' deleted together. Bind overrides surveypage's method; it also runs on page change and after the
' bulk delete. It fetches every answer and passes them through PageOf, which copies only the
' current page into a new table.
Namespace Manage.Survey

    ''' <summary>~/admin/Survey/answerlist.aspx?surveyId=N: the answer sheets given to survey N, 30 a page.</summary>
    Public Class answerlist
        Inherits surveypage

        Protected WithEvents GridView1 As Tordevik.Control.GridView
        Protected WithEvents btnDel As LinkButton
        Protected WithEvents pager As Wuqi.Webdiyer.AspNetPager

        Private Sub answerlist_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then ShowSurvey("答卷管理")
        End Sub

        Protected Overrides Sub Bind()
            GridView1.DataSource = PageOf(New Tordevik.DAL.SurveyBll().GetAnswers(SurveyId), pager)
            GridView1.DataBind()
        End Sub

        ''' <summary>The rows of the pager's current page; the pager is given the number of rows.</summary>
        Friend Shared Function PageOf(ByVal rows As DataTable, ByVal pager As Wuqi.Webdiyer.AspNetPager) As DataTable
            pager.RecordCount = rows.Rows.Count
            ' Clone copies the columns without rows, and ImportRow copies each chosen row with its
            ' values; for example, 75 rows on page 3 with PageSize 30 give rows 60 to 74.
            Dim page As DataTable = rows.Clone()
            For Each row As DataRow In rows.Rows.Cast(Of DataRow)().Skip((pager.CurrentPageIndex - 1) * pager.PageSize).Take(pager.PageSize)
                page.ImportRow(row)
            Next
            Return page
        End Function

        Protected Sub pager_PageChanging(ByVal src As Object, ByVal e As Wuqi.Webdiyer.PageChangingEventArgs)
            Bind()
        End Sub

        Protected Sub GridView1_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            ' Both buttons carry the row's ID so that RowCommand knows which sheet is meant.
            Dim id As String = CType(e.Row.DataItem, DataRowView)("ID").ToString()
            CType(e.Row.FindControl("LinkView"), LinkButton).CommandArgument = id
            CType(e.Row.FindControl("LinkDelete"), LinkButton).CommandArgument = id
        End Sub

        ''' <summary>View opens the sheet; Delete removes it and shows the list again (the grid's own
        ''' delete, which has no data source here, is not reached).</summary>
        Protected Sub GridView1_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            Select Case e.CommandName
                Case "View" : Response.Redirect("viewanswer.aspx?id=" & CStr(e.CommandArgument))
                Case "Delete"
                    Call New Tordevik.DAL.SurveyBll().DeleteAnswer(CInt(e.CommandArgument))
                    ' Redirecting to the same URL reloads the list by GET, so refreshing the
                    ' browser does not post the delete again.
                    Response.Redirect(Request.RawUrl)
            End Select
        End Sub

        Protected Sub btnDel_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Deletes each key that CheckedKeys yields for the grid, then rebinds once.
            For Each key As Object In CheckedKeys(GridView1)
                Call New Tordevik.DAL.SurveyBll().DeleteAnswer(CInt(key))
            Next
            Bind()
        End Sub

    End Class

End Namespace
