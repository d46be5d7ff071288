' Lists the questions of one survey and deletes them one at a time or all checked. The shared base
' reads the survey id from the query on every request and calls the derived page's Bind only once
' the survey is found, so a missing survey shows a message instead of a list. Row buttons carry
' the question id as their command argument, and the command handler uses it to redirect to the
' edit form or to delete.
Namespace Manage.Survey

    ''' <summary>What the pages of one survey (query surveyId) share: its id, its title and the page's binding once it is found.</summary>
    Public MustInherit Class surveypage
        Inherits Base

        Protected WithEvents LiteralSurveyName As Literal

        Protected ReadOnly Property SurveyId As Integer
            Get
                Return GetInt("surveyId", 0)
            End Get
        End Property

        ''' <summary>Shows the survey's title and binds the page, or tells under <paramref name="title"/> that there is no such survey.</summary>
        Protected Sub ShowSurvey(ByVal title As String)
            Dim survey As DataRow = New Tordevik.DAL.SurveyBll().GetSurvey(SurveyId)
            ' On a missing survey Bind is skipped, so the grid stays empty under the message.
            If survey Is Nothing Then
                ShowMessage(title, "该问卷调查不存在。", "surveylist.aspx")
                Return
            End If
            LiteralSurveyName.Text = Server.HtmlEncode(survey("SurveyTitle"))
            Bind()
        End Sub

        Protected MustOverride Sub Bind()

    End Class

    ''' <summary>~/admin/Survey/surveyitemlist.aspx?surveyId=N: the questions of survey N.</summary>
    Public Class surveyitemlist
        Inherits surveypage

        Protected WithEvents AddSurveyItem As HyperLink
        Protected WithEvents btnDel As LinkButton
        Protected WithEvents gvSurveyItemList As Tordevik.Control.GridView

        ''' <summary>The names of the question types (the values of surveyitemadd's dplQuestionType).</summary>
        Friend Shared ReadOnly QuestionTypes As New Dictionary(Of String, String) From {
            {"radioList", "单项选择"}, {"checklist", "多项选择"}, {"singleText", "单行文本"}, {"multiText", "多行文本"}}

        Private Sub surveyitemlist_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' The add link is set on every request but the grid only on the first; postbacks
            ' rebuild the grid from view state until a handler calls Bind.
            AddSurveyItem.NavigateUrl = "surveyitemadd.aspx?surveyId=" & SurveyId
            If Not IsPostBack Then ShowSurvey("问题管理")
        End Sub

        Protected Overrides Sub Bind()
            gvSurveyItemList.DataSource = New Tordevik.DAL.SurveyBll().GetQuestions(SurveyId)
            gvSurveyItemList.DataBind()
        End Sub

        Protected Sub gvSurveyItemList_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            Dim row As DataRowView = CType(e.Row.DataItem, DataRowView)
            CType(e.Row.FindControl("lblName"), Label).Text = Server.HtmlEncode(row("QuestionTitle"))
            CType(e.Row.FindControl("HyperLinkViewItem"), HyperLink).NavigateUrl = "questionitem.aspx?questionId=" & row("QuestionId").ToString()
            Dim typeName As String = Nothing
            ' An unknown type leaves typeName as Nothing, so the label shows nothing.
            QuestionTypes.TryGetValue(row("QuestionType"), typeName)
            CType(e.Row.FindControl("lblQuestionType"), Label).Text = typeName
            CType(e.Row.FindControl("LinkEdit"), LinkButton).CommandArgument = row("QuestionId").ToString()
            CType(e.Row.FindControl("LinkDelete"), LinkButton).CommandArgument = row("QuestionId").ToString()
        End Sub

        Protected Sub gvSurveyItemList_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            Select Case e.CommandName
                ' Editing goes to surveyitemedit.aspx, which is the same form as adding, keyed by
                ' the question id.
                Case "EditItem" : Response.Redirect("surveyitemedit.aspx?questionId=" & CStr(e.CommandArgument))
                Case "DeleteItem"
                    Call New Tordevik.DAL.SurveyBll().DeleteQuestion(CInt(e.CommandArgument))
                    ' Rebinding reads the questions again so the deleted row disappears.
                    Bind()
            End Select
        End Sub

        Protected Sub btnDel_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Each checked key must convert to an Integer. Questions are deleted one call at a
            ' time, and the grid is rebound once at the end.
            For Each key As Object In CheckedKeys(gvSurveyItemList)
                Call New Tordevik.DAL.SurveyBll().DeleteQuestion(CInt(key))
            Next
            Bind()
        End Sub

    End Class

End Namespace
