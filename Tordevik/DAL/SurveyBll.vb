' Reads and writes the survey tables, and each call builds a new Database, so every statement runs
' on its own connection and no two statements share a transaction. A survey owns questions, and
' each question owns options. Each answer sheet owns answer items that point at questions. An
' item's Answer holds either free text or an option's OptionValue, and SaveQuestion,
' GetAnswerItems and GetOptionStats all depend on that link. The delete methods remove child rows
' before the row that owns them.
Namespace Tordevik.DAL

    ''' <summary>The surveys (tordevik_Surveys), their questions (tordevik_SurveyQuestions) with their options
    ''' (tordevik_SurveyOptions), and the answers that visitors give (tordevik_SurveyAnswers, a row an answer
    ''' sheet, and tordevik_SurveyAnswerItems, a row a question answered).</summary>
    Public Class SurveyBll

        ''' <summary>
        ''' SaveSurvey splits these names on commas and trims them. They are the only keys it reads
        ''' from its values and the column names it writes, so a new column must be added both here
        ''' and to every caller's values.
        ''' </summary>
        Private Const SurveyColumns As String = "SurveyTitle, Description, BeginTime, EndTime, Template, ResultTemplate, FormSucessSchema, FormFaultSchema, IsEnable, IpRepeatNum, IpRepeatTimes, LockIp, IsRequireLogin, Roles, IsCheckCode, IsAllowViewStatistics"

        Public Function GetSurveys() As DataTable
            Return New Data.Database().CustomSql("SELECT * FROM tordevik_Surveys ORDER BY SurveyId DESC").ToDataTable()
        End Function

        ''' <summary>The survey's row, or Nothing when there is none.</summary>
        Public Function GetSurvey(ByVal surveyId As Integer) As DataRow
            Return FirstRow(New Data.Database().CustomSql("SELECT * FROM tordevik_Surveys WHERE SurveyId = @SurveyId").AddInputParameter("SurveyId", surveyId))
        End Function

        ''' <summary>Saves the survey (a new one when SurveyId is 0) from the values named as its columns.</summary>
        Public Sub SaveSurvey(ByVal surveyId As Integer, ByVal values As Dictionary(Of String, Object))
            ' Each listed column is looked up in values, so a missing key throws
            ' KeyNotFoundException before any SQL runs, while extra keys are ignored. The test
            ' surveyId = 0 is the flag passed for the new-row case.
            Rows.Save("tordevik_Surveys", "SurveyId = @SurveyId", surveyId = 0, SurveyColumns.Split(","c).Select(Function(n) n.Trim()).ToDictionary(Function(n) n, Function(n) values(n))) _
                .AddInputParameter("SurveyId", surveyId).ExecuteNonQuery()
        End Sub

        ''' <summary>Deletes the survey with its questions, their options and its answers.</summary>
        Public Sub DeleteSurvey(ByVal surveyId As Integer)
            ' Questions are deleted first, then sheets, each delete clearing its own child rows,
            ' and the survey row last. A failure partway leaves the survey row in place with some
            ' of its children already gone.
            For Each question As DataRow In GetQuestions(surveyId).Rows
                DeleteQuestion(CInt(question("QuestionId")))
            Next
            For Each answer As DataRow In GetAnswers(surveyId).Rows
                DeleteAnswer(CInt(answer("ID")))
            Next
            Call New Data.Database().CustomSql("DELETE FROM tordevik_Surveys WHERE SurveyId = @SurveyId").AddInputParameter("SurveyId", surveyId).ExecuteNonQuery()
        End Sub

        Public Function GetQuestions(ByVal surveyId As Integer) As DataTable
            ' Questions with the same ShowOrder are ordered by QuestionId, so the order is stable.
            Return New Data.Database().CustomSql("SELECT * FROM tordevik_SurveyQuestions WHERE SurveyId = @SurveyId ORDER BY ShowOrder, QuestionId") _
                .AddInputParameter("SurveyId", surveyId).ToDataTable()
        End Function

        Public Function GetQuestion(ByVal questionId As Integer) As DataRow
            Return FirstRow(New Data.Database().CustomSql("SELECT * FROM tordevik_SurveyQuestions WHERE QuestionId = @QuestionId").AddInputParameter("QuestionId", questionId))
        End Function

        ''' <summary>The question's options (OptionValue, OptionTitle) in the order given.</summary>
        Public Function GetOptions(ByVal questionId As Integer) As DataTable
            ' SaveQuestion deletes and reinserts every option, so OptionId order matches the order
            ' of the list saved last.
            Return New Data.Database().CustomSql("SELECT * FROM tordevik_SurveyOptions WHERE QuestionId = @QuestionId ORDER BY OptionId") _
                .AddInputParameter("QuestionId", questionId).ToDataTable()
        End Function

        ''' <summary>Saves the question (a new one when questionId is 0) and replaces its options by
        ''' <paramref name="options"/> (value, title).</summary>
        Public Sub SaveQuestion(ByVal questionId As Integer, ByVal surveyId As Integer, ByVal title As String, ByVal questionType As String, ByVal showOrder As Integer,
                                ByVal isEnable As Boolean, ByVal direction As Integer, ByVal width As Integer, ByVal height As Integer, ByVal options As List(Of KeyValuePair(Of String, String)))
            ' Both branches end by selecting the question's id. The insert returns
            ' SCOPE_IDENTITY() of the new row, and the update returns @QuestionId whether or not a
            ' row matched. SurveyId is written only on insert, so an existing question keeps its
            ' survey.
            Dim command As Data.CustomSqlBuilder = New Data.Database().CustomSql(If(questionId = 0,
                "INSERT INTO tordevik_SurveyQuestions (SurveyId, QuestionTitle, QuestionType, ShowOrder, IsEnable, Direction, Width, Height) VALUES (@SurveyId, @QuestionTitle, @QuestionType, @ShowOrder, @IsEnable, @Direction, @Width, @Height); SELECT SCOPE_IDENTITY()",
                "UPDATE tordevik_SurveyQuestions SET QuestionTitle = @QuestionTitle, QuestionType = @QuestionType, ShowOrder = @ShowOrder, IsEnable = @IsEnable, Direction = @Direction, Width = @Width, Height = @Height WHERE QuestionId = @QuestionId; SELECT @QuestionId")) _
                .AddInputParameter("QuestionId", questionId).AddInputParameter("SurveyId", surveyId).AddInputParameter("QuestionTitle", title) _
                .AddInputParameter("QuestionType", questionType).AddInputParameter("ShowOrder", showOrder).AddInputParameter("IsEnable", isEnable) _
                .AddInputParameter("Direction", direction).AddInputParameter("Width", width).AddInputParameter("Height", height)
            ' SCOPE_IDENTITY() comes back as a decimal, which CInt turns into the id that keys the
            ' options below.
            questionId = CInt(command.ToScalar())
            ' Options are replaced, not merged, so an empty list leaves the question with no
            ' options. Answer items store OptionValue rather than OptionId, so earlier answers
            ' still match when a value such as "2" is saved again, even under a new title.
            Call New Data.Database().CustomSql("DELETE FROM tordevik_SurveyOptions WHERE QuestionId = @QuestionId").AddInputParameter("QuestionId", questionId).ExecuteNonQuery()
            For Each item As KeyValuePair(Of String, String) In options
                Call New Data.Database().CustomSql("INSERT INTO tordevik_SurveyOptions (QuestionId, OptionValue, OptionTitle) VALUES (@QuestionId, @OptionValue, @OptionTitle)") _
                    .AddInputParameter("QuestionId", questionId).AddInputParameter("OptionValue", item.Key).AddInputParameter("OptionTitle", item.Value).ExecuteNonQuery()
            Next
        End Sub

        Public Sub DeleteQuestion(ByVal questionId As Integer)
            Call New Data.Database().CustomSql("DELETE FROM tordevik_SurveyOptions WHERE QuestionId = @QuestionId; DELETE FROM tordevik_SurveyQuestions WHERE QuestionId = @QuestionId") _
                .AddInputParameter("QuestionId", questionId).ExecuteNonQuery()
        End Sub

        ''' <summary>The answer sheets of the survey (ID, IP, UserName, VoteDate), the newest first.</summary>
        Public Function GetAnswers(ByVal surveyId As Integer) As DataTable
            Return New Data.Database().CustomSql("SELECT * FROM tordevik_SurveyAnswers WHERE SurveyId = @SurveyId ORDER BY ID DESC") _
                .AddInputParameter("SurveyId", surveyId).ToDataTable()
        End Function

        Public Function GetAnswer(ByVal answerId As Integer) As DataRow
            Return FirstRow(New Data.Database().CustomSql("SELECT * FROM tordevik_SurveyAnswers WHERE ID = @ID").AddInputParameter("ID", answerId))
        End Function

        ''' <summary>The answers of the sheet, a row a question answered or an option chosen (QuestionTitle, Answer: the text, or the option's title).</summary>
        Public Function GetAnswerItems(ByVal answerId As Integer) As DataTable
            ' COALESCE takes the option's title when the item's Answer equals an OptionValue of
            ' that question, and the raw text otherwise. For example, Answer "2" with option ("2",
            ' "Yes") shows "Yes", while "hello" with no match shows "hello". Two options sharing
            ' one value return the item twice.
            Return New Data.Database().CustomSql("SELECT q.QuestionTitle, COALESCE(o.OptionTitle, a.Answer) AS Answer FROM tordevik_SurveyAnswerItems a INNER JOIN tordevik_SurveyQuestions q ON q.QuestionId = a.QuestionId " &
                "LEFT JOIN tordevik_SurveyOptions o ON o.QuestionId = a.QuestionId AND o.OptionValue = a.Answer WHERE a.AnswerId = @AnswerId ORDER BY q.ShowOrder, q.QuestionId, a.AnswerItemId") _
                .AddInputParameter("AnswerId", answerId).ToDataTable()
        End Function

        Public Sub DeleteAnswer(ByVal answerId As Integer)
            ' The sheet's items are deleted first and then the sheet, both bound to the one @ID
            ' parameter.
            Call New Data.Database().CustomSql("DELETE FROM tordevik_SurveyAnswerItems WHERE AnswerId = @ID; DELETE FROM tordevik_SurveyAnswers WHERE ID = @ID") _
                .AddInputParameter("ID", answerId).ExecuteNonQuery()
        End Sub

        ''' <summary>Saves a visitor's answer sheet: a (question, answer) pair a question answered or an option chosen.</summary>
        Public Sub SaveAnswer(ByVal surveyId As Integer, ByVal ip As String, ByVal userName As String, ByVal answers As List(Of KeyValuePair(Of Integer, String)))
            ' VoteDate comes from the database server's clock, and CountAnswersFromIp compares it
            ' with its since value. The new sheet's id from SCOPE_IDENTITY() keys every item
            ' written below.
            Dim answerId As Integer = CInt(New Data.Database().CustomSql("INSERT INTO tordevik_SurveyAnswers (SurveyId, IP, UserName, VoteDate) VALUES (@SurveyId, @IP, @UserName, GETDATE()); SELECT SCOPE_IDENTITY()") _
                .AddInputParameter("SurveyId", surveyId).AddInputParameter("IP", ip).AddInputParameter("UserName", userName).ToScalar())
            ' One item is written per pair, so a question with several chosen options gives
            ' several items with the same QuestionId. An empty list leaves a sheet with no items.
            For Each item As KeyValuePair(Of Integer, String) In answers
                Call New Data.Database().CustomSql("INSERT INTO tordevik_SurveyAnswerItems (AnswerId, QuestionId, Answer) VALUES (@AnswerId, @QuestionId, @Answer)") _
                    .AddInputParameter("AnswerId", answerId).AddInputParameter("QuestionId", item.Key).AddInputParameter("Answer", item.Value).ExecuteNonQuery()
            Next
        End Sub

        ''' <summary>How many answer sheets the IP gave to the survey since <paramref name="since"/>.</summary>
        Public Function CountAnswersFromIp(ByVal surveyId As Integer, ByVal ip As String, ByVal since As DateTime) As Integer
            ' The test VoteDate >= @Since counts a sheet made exactly at since. Pass since in the
            ' server's time, because VoteDate is set by GETDATE().
            Return CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_SurveyAnswers WHERE SurveyId = @SurveyId AND IP = @IP AND VoteDate >= @Since") _
                .AddInputParameter("SurveyId", surveyId).AddInputParameter("IP", ip).AddInputParameter("Since", since).ToScalar())
        End Function

        ''' <summary>The question's options with the number of answers that chose each (OptionTitle, VoteCount).</summary>
        Public Function GetOptionStats(ByVal questionId As Integer) As DataTable
            ' The correlated subquery counts items of the same question whose Answer equals the
            ' option's value. An option that no one chose gets VoteCount 0, and free-text answers
            ' count toward no option. For example, items "1", "1" and "2" on options 1, 2 and 3
            ' give counts 2, 1 and 0.
            Return New Data.Database().CustomSql("SELECT o.OptionTitle, (SELECT COUNT(*) FROM tordevik_SurveyAnswerItems a WHERE a.QuestionId = o.QuestionId AND a.Answer = o.OptionValue) AS VoteCount FROM tordevik_SurveyOptions o WHERE o.QuestionId = @QuestionId ORDER BY o.OptionId") _
                .AddInputParameter("QuestionId", questionId).ToDataTable()
        End Function

    End Class

End Namespace
