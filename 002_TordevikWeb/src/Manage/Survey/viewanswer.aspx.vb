' Shows one submitted answer sheet. On first load the sheet named by the query's id is read
' together with its survey's title and its answer items, which the repeater lists one row each.
' The survey id is kept in view state so the back button can return to that survey's answer list.
Namespace Manage.Survey

    ''' <summary>~/admin/Survey/viewanswer.aspx?id=N: answer sheet N, a row a question answered or an option chosen.</summary>
    Public Class viewanswer
        Inherits Base

        Protected WithEvents LiteralAnswer, LiteralDate, LiteralID, LiteralIP, LiteralQuestion, LiteralSurveyName, LiteralUserName As Literal
        Protected WithEvents Repeater1 As Repeater
        Protected WithEvents btnBack As Tordevik.Control.Button

        Private Sub viewanswer_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim bll As New Tordevik.DAL.SurveyBll()
            Dim answer As DataRow = bll.GetAnswer(GetInt("id", 0))
            If answer Is Nothing Then
                ShowMessage("查看答卷", "该答卷不存在。", "surveylist.aspx")
                Return
            End If
            ' Kept for btnBack_Click, which runs on a postback, where this method returns early.
            ViewState("SurveyId") = answer("SurveyId")
            LiteralSurveyName.Text = Server.HtmlEncode(bll.GetSurvey(CInt(answer("SurveyId")))("SurveyTitle"))
            LiteralID.Text = answer("ID").ToString()
            LiteralDate.Text = CDate(answer("VoteDate")).ToString("yyyy-MM-dd HH:mm")
            LiteralIP.Text = Server.HtmlEncode(answer("IP"))
            ' ToString turns a database null into an empty name.
            LiteralUserName.Text = Server.HtmlEncode(answer("UserName").ToString())
            Repeater1.DataSource = bll.GetAnswerItems(CInt(answer("ID")))
            Repeater1.DataBind()
        End Sub

        Protected Sub Repeater1_ItemDataBound(ByVal sender As Object, ByVal e As RepeaterItemEventArgs)
            Dim row As DataRowView = TryCast(e.Item.DataItem, DataRowView)
            ' Header, footer and separator items carry no data row and are skipped.
            If row Is Nothing Then Return
            CType(e.Item.FindControl("LiteralQuestion"), Literal).Text = Server.HtmlEncode(row("QuestionTitle"))
            CType(e.Item.FindControl("LiteralAnswer"), Literal).Text = Server.HtmlEncode(row("Answer"))
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("answerlist.aspx?surveyId=" & ViewState("SurveyId").ToString())
        End Sub

    End Class

End Namespace
