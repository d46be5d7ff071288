' Shows vote counts for a survey. Render checks that the survey exists, is enabled and allows
' statistics, then writes the page through WritePage. StatsHtml builds one table per question from
' GetOptionStats; it is Friend Shared and needs only the survey id.
Namespace Survey

    ''' <summary>~/Survey/stat.aspx?id=N: the answers given to survey N's choice questions, counted by option,
    ''' when the survey lets visitors see them.</summary>
    Public Class stat
        Inherits Base

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            Dim survey As DataRow = GetSurvey()
            ' No time window applies here, so statistics stay visible before and after the survey
            ' runs.
            If survey Is Nothing OrElse Not CBool(survey("IsEnable")) Then
                WritePage(writer, "问卷调查", "<p>该问卷调查不存在。</p>")
            ElseIf Not CBool(survey("IsAllowViewStatistics")) Then
                WritePage(writer, survey("SurveyTitle").ToString(), "<p>该问卷调查不允许查看统计。</p>")
            Else
                WritePage(writer, survey("SurveyTitle").ToString(), StatsHtml(CInt(survey("SurveyId"))))
            End If
        End Sub

        ''' <summary>A table a choice question: each option with its count and share of the question's votes.</summary>
        Friend Shared Function StatsHtml(ByVal surveyId As Integer) As String
            Dim bll As New Tordevik.DAL.SurveyBll()
            Dim html As New StringBuilder()
            For Each question As DataRow In bll.GetQuestions(surveyId).Rows
                Dim options As DataTable = bll.GetOptionStats(CInt(question("QuestionId")))
                ' A question with no option rows gets no table at all.
                If options.Rows.Count = 0 Then Continue For
                ' The total is summed per question, so each table's shares add up to about 100%.
                Dim total As Long = options.Rows.Cast(Of DataRow)().Sum(Function(row) CLng(row("VoteCount")))
                html.Append("<table class=""tab""><caption>" & HttpUtility.HtmlEncode(question("QuestionTitle").ToString()) & "</caption>" & vbCrLf)
                For Each row As DataRow In options.Rows
                    ' Each share is the option's votes divided by the question's total, rounded to
                    ' one decimal: 1 of 3 votes gives 33.3%, and with no votes every row shows 0%.
                    html.Append("<tr><td>" & HttpUtility.HtmlEncode(row("OptionTitle").ToString()) & "</td><td>" & row("VoteCount").ToString() & "</td><td>" &
                        If(total = 0, 0, Math.Round(100 * CLng(row("VoteCount")) / total, 1)).ToString() & "%</td></tr>" & vbCrLf)
                Next
                html.Append("</table>" & vbCrLf)
            Next
            Return html.ToString()
        End Function

    End Class

End Namespace
