' Lists all content surveys and routes each row's buttons by command name. View opens the survey's
' item list, edit opens contentedit.aspx, and delete removes the survey in place. Row buttons get
' the SurveyId as command argument when rows are bound. The grid is bound on the first request and
' again after each deletion.
Namespace Manage.ContentSurvey

    ''' <summary>~/admin/ContentSurvey/contentlist.aspx: the content surveys.</summary>
    Public Class contentlist
        Inherits Base

        Protected WithEvents AddContentSurvey As HtmlAnchor
        Protected WithEvents btnDel As LinkButton
        Protected WithEvents contentSurveyList As Tordevik.Control.GridView

        Private Sub contentlist_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then Bind()
        End Sub

        Private Sub Bind()
            contentSurveyList.DataSource = New Tordevik.DAL.ContentSurveyBll().GetSurveys()
            contentSurveyList.DataBind()
        End Sub

        Protected Sub contentSurveyList_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            Dim id As String = CType(e.Row.DataItem, DataRowView)("SurveyId").ToString()
            ' All three IDs must exist in every data row's template; a missing one makes
            ' FindControl return Nothing and the assignment throws.
            For Each link As String In New String() {"LinkView", "LinkEdit", "LinkDelete"}
                CType(e.Row.FindControl(link), LinkButton).CommandArgument = id
            Next
        End Sub

        Protected Sub contentSurveyList_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            Select Case e.CommandName
                Case "ViewItem" : Response.Redirect("contentitemlist.aspx?surveyId=" & CStr(e.CommandArgument))
                Case "EditItem" : Response.Redirect("contentedit.aspx?surveyId=" & CStr(e.CommandArgument))
                Case "DeleteItem"
                    ' Rebinding right after the delete reloads the list, so the removed survey
                    ' disappears without a redirect.
                    Call New Tordevik.DAL.ContentSurveyBll().DeleteSurvey(CInt(e.CommandArgument))
                    Bind()
            End Select
        End Sub

        Protected Sub btnDel_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Deletes each checked survey's key in turn, then rebinds once after the loop.
            For Each key As Object In CheckedKeys(contentSurveyList)
                Call New Tordevik.DAL.ContentSurveyBll().DeleteSurvey(CInt(key))
            Next
            Bind()
        End Sub

    End Class

End Namespace
