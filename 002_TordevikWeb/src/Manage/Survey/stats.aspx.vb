' Lists a survey's questions in a repeater and shows each question's options with their vote
' counts, one per line. Bind overrides surveypage's method and runs again when btnUpdate_Click
' fires.
Namespace Manage.Survey

    ''' <summary>~/admin/Survey/stats.aspx?surveyId=N: survey N's choice questions with the answers counted by option.</summary>
    Public Class stats
        Inherits surveypage

        Protected WithEvents Button1, btnBack As Tordevik.Control.Button
        Protected WithEvents Repeater1 As Repeater

        Private Sub stats_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then ShowSurvey("调查统计")
        End Sub

        Protected Overrides Sub Bind()
            Repeater1.DataSource = New Tordevik.DAL.SurveyBll().GetQuestions(SurveyId)
            Repeater1.DataBind()
        End Sub

        Protected Sub Repeater1_ItemDataBound(ByVal sender As Object, ByVal e As RepeaterItemEventArgs)
            ' Items without a DataRowView, such as header and footer, are skipped.
            Dim question As DataRowView = TryCast(e.Item.DataItem, DataRowView)
            If question Is Nothing Then Return
            CType(e.Item.FindControl("LiteralQuestion"), Literal).Text = Server.HtmlEncode(question("QuestionTitle"))
            ' One GetOptionStats call per question. Titles are encoded and counts are not; for
            ' example, options A and B with 3 and 5 votes give "A: 3<br />B: 5".
            Dim options As DataTable = New Tordevik.DAL.SurveyBll().GetOptionStats(CInt(question("QuestionId")))
            CType(e.Item.FindControl("LiteralStatInfo"), Literal).Text = String.Join("<br />", options.Rows.Cast(Of DataRow)().Select(
                Function(row) Server.HtmlEncode(row("OptionTitle")) & ": " & row("VoteCount").ToString()))
        End Sub

        ''' <summary>Counts the answers again.</summary>
        Protected Sub btnUpdate_Click(ByVal sender As Object, ByVal e As EventArgs)
            Bind()
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("surveylist.aspx")
        End Sub

    End Class

End Namespace
