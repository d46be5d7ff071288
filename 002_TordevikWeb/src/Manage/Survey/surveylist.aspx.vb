' Lists all surveys and acts on them by command name. Each data row's five link buttons carry the
' same survey id. The row command handler redirects to that survey's questions, answers, stats or
' edit page, or deletes it and rebinds.
Namespace Manage.Survey

    ''' <summary>~/admin/Survey/surveylist.aspx: the surveys, with links to their questions, answers and stats.</summary>
    Public Class surveylist
        Inherits Base

        Protected WithEvents AddGeneralSurvey As HyperLink
        Protected WithEvents btnDel As LinkButton
        Protected WithEvents gvSurveyList As Tordevik.Control.GridView

        Private Sub surveylist_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            AddGeneralSurvey.NavigateUrl = "surveyadd.aspx"
            ' Only the first load reads the surveys; later requests keep the grid from view state
            ' until a delete rebinds it.
            If Not IsPostBack Then Bind()
        End Sub

        Private Sub Bind()
            gvSurveyList.DataSource = New Tordevik.DAL.SurveyBll().GetSurveys()
            gvSurveyList.DataBind()
        End Sub

        Protected Sub gvSurveyList_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            Dim row As DataRowView = CType(e.Row.DataItem, DataRowView)
            CType(e.Row.FindControl("labelSurveryName"), Label).Text = Server.HtmlEncode(row("SurveyTitle"))
            ' IsEnable is shown as one of two fixed words rather than as the raw boolean.
            CType(e.Row.FindControl("LiteralIsEnable"), Literal).Text = If(CBool(row("IsEnable")), "是", "否")
            ' The five buttons differ only by their command name, so one id serves all of them.
            For Each id As String In New String() {"linkView", "linkViewData", "linkViewStat", "LinkEdit", "LinkDelete"}
                CType(e.Row.FindControl(id), LinkButton).CommandArgument = row("SurveyId").ToString()
            Next
        End Sub

        Protected Sub gvSurveyList_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            Dim id As String = CStr(e.CommandArgument)
            ' Command names not listed below do nothing.
            Select Case e.CommandName
                Case "ViewItem" : Response.Redirect("surveyitemlist.aspx?surveyId=" & id)
                Case "ViewAnswers" : Response.Redirect("answerlist.aspx?surveyId=" & id)
                Case "ViewStat" : Response.Redirect("stats.aspx?surveyId=" & id)
                Case "EditItem" : Response.Redirect("surveyedit.aspx?surveyId=" & id)
                Case "DeleteItem"
                    Call New Tordevik.DAL.SurveyBll().DeleteSurvey(CInt(id))
                    Bind()
            End Select
        End Sub

        Protected Sub btnDel_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Checked keys go through CInt, so they must be numeric survey ids; the list is
            ' rebound once after all deletions.
            For Each key As Object In CheckedKeys(gvSurveyList)
                Call New Tordevik.DAL.SurveyBll().DeleteSurvey(CInt(key))
            Next
            Bind()
        End Sub

    End Class

End Namespace
