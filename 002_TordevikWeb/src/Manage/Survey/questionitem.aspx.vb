' Shows one survey question read-only: its title, its type text from surveyitemlist.QuestionTypes,
' and its options in a repeater. The survey id is kept in view state so the back button can return
' to that survey's question list.
Namespace Manage.Survey

    ''' <summary>~/admin/Survey/questionitem.aspx?questionId=M: question M with its options.</summary>
    Public Class questionitem
        Inherits Base

        Protected WithEvents HyperLinkItemList As HyperLink
        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents lblQuestionType, txtQuestionTitle As Label
        Protected WithEvents rowsList As Repeater

        Private Sub questionitem_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim bll As New Tordevik.DAL.SurveyBll()
            ' GetInt is given 0 as its fallback; a missing question ends with a message leading to
            ' the survey list.
            Dim question As DataRow = bll.GetQuestion(GetInt("questionId", 0))
            If question Is Nothing Then
                ShowMessage("问题选项", "该问题不存在。", "surveylist.aspx")
                Return
            End If
            ViewState("SurveyId") = question("SurveyId")
            HyperLinkItemList.NavigateUrl = "surveyitemlist.aspx?surveyId=" & question("SurveyId").ToString()
            txtQuestionTitle.Text = Server.HtmlEncode(question("QuestionTitle"))
            lblQuestionType.Text = surveyitemlist.QuestionTypes(question("QuestionType"))
            Dim options As DataTable = bll.GetOptions(CInt(question("QuestionId")))
            rowsList.DataSource = options
            rowsList.DataBind()
            ' DataBind creates the repeater items in the table's order, so item i matches row i;
            ' values and titles are HTML-encoded before display.
            For i As Integer = 0 To options.Rows.Count - 1
                CType(rowsList.Items(i).FindControl("txtValue"), Label).Text = Server.HtmlEncode(options.Rows(i)("OptionValue"))
                CType(rowsList.Items(i).FindControl("txtTitle"), Label).Text = Server.HtmlEncode(options.Rows(i)("OptionTitle"))
            Next
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("surveyitemlist.aspx?surveyId=" & ViewState("SurveyId").ToString())
        End Sub

    End Class

End Namespace
