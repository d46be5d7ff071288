''' <summary>The surveys (admin/Survey), the front's survey page and stats (Survey/show.aspx, Survey/stat.aspx).</summary>
<Collection("site")>
Public Class SurveyTests

    ''' <summary>
    ''' The installed site shared through the "site" collection.
    ''' </summary>
    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    ''' <summary>
    ''' Posts a complete survey and looks its id up by title alone. The dates make it open now, and
    ''' zero IP repeats with zero minutes are the settings the IP test later tightens.
    ''' </summary>
    Private Function AddSurvey(client As SiteClient, title As String) As Integer
        ' The add page is fetched first so PostBack has its hidden fields.
        client.Get("admin/Survey/surveyadd.aspx")
        ' With "1" on both radios the verify code and sign-in stay off here: the coded-survey test
        ' turns the code on with "0", and visitors who are not signed in answer these surveys.
        client.PostBack("admin/Survey/surveyadd.aspx", New Dictionary(Of String, String) From {
            {"txtSurveyTitle", title}, {"txtBeginTime", "2020-01-01 08:00:00"}, {"txtEntTime", "2099-12-31 08:00:00"},
            {"txtTemplate", "survey.htm"}, {"txtResultTemplate", "stat.htm"}, {"txtFormSucessSchema", "Thanks"}, {"txtFormFaultSchema", "Refused"},
            {"txtIpRepeatNum", "0"}, {"txtIpRepeatTimes", "0"}, {"rdIsCheckCode", "1"}, {"rdIsRequireLogin", "1"}}, "btnOk")
        Return CInt(site.Scalar("SELECT SurveyId FROM tordevik_Surveys WHERE SurveyTitle = @p0", title))
    End Function

    <Fact>
    Public Sub SurveyIsAddedListedEditedAndDeleted()
        Dim client = site.AdminClient()
        client.Get("admin/Survey/surveyadd.aspx")
        ' An empty title must be refused, so the post ends back on the add page.
        Assert.Contains("标题不能为空。", client.PostBack("admin/Survey/surveyadd.aspx", New Dictionary(Of String, String) From {{"txtSurveyTitle", ""}}, "btnOk"))
        Assert.EndsWith("/admin/Survey/surveyadd.aspx", client.LastUrl)
        Dim id = AddSurvey(client, "Lunch survey")
        Assert.EndsWith("/admin/Survey/surveylist.aspx", client.LastUrl)
        Assert.Contains(">Lunch survey</span>", client.Get("admin/Survey/surveylist.aspx"))

        Dim edit = client.Get("admin/Survey/surveyedit.aspx?surveyId=" & id)
        Assert.Contains("value=""Lunch survey""", edit)
        Assert.Contains("value=""2099-12-31 08:00:00""", edit)
        ' Posting rbIsEnable "1" ends with IsEnable stored as False, as the next assertions check.
        client.PostBack("admin/Survey/surveyedit.aspx?surveyId=" & id, New Dictionary(Of String, String) From {{"txtSurveyTitle", "Dinner survey"}, {"rbIsEnable", "1"}}, "btnOk")
        Assert.Equal("Dinner survey", site.Scalar("SELECT SurveyTitle FROM tordevik_Surveys WHERE SurveyId = @p0", id))
        Assert.Equal(False, site.Scalar("SELECT IsEnable FROM tordevik_Surveys WHERE SurveyId = @p0", id))

        Dim list = client.Get("admin/Survey/surveylist.aspx")
        ' Takes the first __doPostBack target ending in LinkDelete after this survey's title.
        ' [\s\S]*? crosses line breaks and stops at the nearest match.
        Dim delete = Regex.Match(list, ">Dinner survey</span>[\s\S]*?__doPostBack\(&#39;([^&]+LinkDelete)&#39;").Groups(1).Value
        client.PostBack("admin/Survey/surveylist.aspx", Nothing, eventTarget:=delete)
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_Surveys WHERE SurveyId = @p0", id))
    End Sub

    ''' <summary>A survey with a choice question (options Rice, Noodles) and a text question; returns the choice question's id.</summary>
    Private Function AddQuestions(client As SiteClient, surveyId As Integer) As Integer
        Dim add = "admin/Survey/surveyitemadd.aspx?surveyId=" & surveyId
        client.Get(add)
        ' btnSet with txtNum 2 makes the page draw two option rows. Their full control names end
        ' in $txtTitle and are collected for the next post.
        Dim rows = client.PostBack(add, New Dictionary(Of String, String) From {{"txtQuestionTitle", "Main dish?"}, {"dplQuestionType", "radioList"}, {"txtNum", "2"}}, "btnSet")
        Dim boxes = Regex.Matches(rows, "name=""([^""]+\$txtTitle)""").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToList()
        Assert.Equal(2, boxes.Count)
        ' The options are posted under those full names, so FullName leaves them unchanged.
        client.PostBack(add, New Dictionary(Of String, String) From {{boxes(0), "Rice"}, {boxes(1), "Noodles"}}, "btnOk")
        Assert.EndsWith("/admin/Survey/surveyitemlist.aspx?surveyId=" & surveyId, client.LastUrl)
        ' The page is fetched again so the text question posts fresh hidden fields, not those left
        ' by the first question's result.
        client.Get(add)
        ' A single-text question shown second, with no options.
        client.PostBack(add, New Dictionary(Of String, String) From {{"txtQuestionTitle", "Remarks"}, {"dplQuestionType", "singleText"}, {"txtShowOrder", "2"}}, "btnOk")
        ' The choice question is found by its title within this survey only.
        Return CInt(site.Scalar("SELECT QuestionId FROM tordevik_SurveyQuestions WHERE SurveyId = @p0 AND QuestionTitle = 'Main dish?'", surveyId))
    End Function

    <Fact>
    Public Sub QuestionsAreAddedWithOptionsViewedEditedAndDeleted()
        Dim client = site.AdminClient()
        Dim surveyId = AddSurvey(client, "Questions survey")
        Dim questionId = AddQuestions(client, surveyId)
        Dim list = client.Get("admin/Survey/surveyitemlist.aspx?surveyId=" & surveyId)
        ' The type label must follow the choice question's title in the list.
        Assert.Matches(">Main dish\?</span>[\s\S]*>单项选择</span>", list)
        Assert.Contains(">Remarks</span>", list)
        Dim options = client.Get("admin/Survey/questionitem.aspx?questionId=" & questionId)
        Assert.Matches(">Rice</span>[\s\S]*>Noodles</span>", options)

        Dim edit = "admin/Survey/surveyitemedit.aspx?questionId=" & questionId
        ' The edit page shows the existing options in their text boxes.
        Assert.Contains("value=""Noodles""", client.Get(edit))
        client.PostBack(edit, New Dictionary(Of String, String) From {{"txtQuestionTitle", "Main course?"}}, "btnOk")
        Assert.Equal("Main course?", site.Scalar("SELECT QuestionTitle FROM tordevik_SurveyQuestions WHERE QuestionId = @p0", questionId))
        ' Editing only the title must keep both options.
        Assert.Equal(2L, site.Scalar("SELECT COUNT(*) FROM tordevik_SurveyOptions WHERE QuestionId = @p0", questionId))

        list = client.Get("admin/Survey/surveyitemlist.aspx?surveyId=" & surveyId)
        Dim delete = Regex.Match(list, ">Main course\?</span>[\s\S]*?__doPostBack\(&#39;([^&]+LinkDelete)&#39;").Groups(1).Value
        ' Deleting the question must remove its options too and leave just the Remarks question.
        client.PostBack("admin/Survey/surveyitemlist.aspx?surveyId=" & surveyId, Nothing, eventTarget:=delete)
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_SurveyOptions WHERE QuestionId = @p0", questionId))
        Assert.Equal(1L, site.Scalar("SELECT COUNT(*) FROM tordevik_SurveyQuestions WHERE SurveyId = @p0", surveyId))
    End Sub

    <Fact>
    Public Sub VisitorAnswersAndTheAdministratorSeesTheAnswerAndTheStats()
        Dim client = site.AdminClient()
        Dim surveyId = AddSurvey(client, "Visitors survey")
        Dim questionId = AddQuestions(client, surveyId)
        Dim remarksId = CInt(site.Scalar("SELECT QuestionId FROM tordevik_SurveyQuestions WHERE SurveyId = @p0 AND QuestionTitle = 'Remarks'", surveyId))
        ' The dialog shows the embed code with the link HTML-escaped, and the survey's full
        ' address in a box.
        Dim code = client.Get("admin/Dialog/survey.aspx?surveyId=" & surveyId)
        Assert.Contains("/Survey/show.aspx?id=" & surveyId & "&quot;&gt;", code)
        Assert.Contains("value=""" & SiteClient.BaseUrl & "Survey/show.aspx?id=" & surveyId & """", code)
        Dim visitor As New SiteClient()
        Dim form = visitor.Get("Survey/show.aspx?id=" & surveyId)
        ' Each question is a radio group named "q" plus the question id; Noodles is the option
        ' with value "2".
        Assert.Contains("<input type=""radio"" name=""q" & questionId & """ value=""2"" />Noodles</label>", form)
        ' Posted with no button; the reply must include the survey's success text, "Thanks".
        Assert.Contains("Thanks", visitor.PostBack("Survey/show.aspx?id=" & surveyId, New Dictionary(Of String, String) From {{"q" & questionId, "2"}, {"q" & remarksId, "Hot please"}}))
        ' One vote for Noodles out of one answer gives 100%.
        Assert.Matches("<td>Noodles</td><td>1</td><td>100%</td>", visitor.Get("Survey/stat.aspx?id=" & surveyId))

        Dim answers = client.Get("admin/Survey/answerlist.aspx?surveyId=" & surveyId)
        Assert.Contains(">127.0.0.1</td>", answers)
        Dim answerId = CInt(site.Scalar("SELECT ID FROM tordevik_SurveyAnswers WHERE SurveyId = @p0", surveyId))
        Dim sheet = client.Get("admin/Survey/viewanswer.aspx?id=" & answerId)
        Assert.Matches("Remarks\s*</td>\s*<td colspan=""3"">\s*Hot please", sheet)
        Assert.Matches("Main dish\?\s*</td>\s*<td colspan=""3"">\s*Noodles", sheet)
        Assert.Contains("Noodles: 1", client.Get("admin/Survey/stats.aspx?surveyId=" & surveyId))
        ' This survey has only the one answer, so the first delete link on its answers page is
        ' that answer's.
        Dim delete = Regex.Match(answers, "__doPostBack\(&#39;([^&]+LinkDelete)&#39;").Groups(1).Value
        client.PostBack("admin/Survey/answerlist.aspx?surveyId=" & surveyId, Nothing, eventTarget:=delete)
        ' Deleting the answer must remove its items as well.
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_SurveyAnswerItems WHERE QuestionId = @p0", questionId))
    End Sub

    <Fact>
    Public Sub SurveyRefusesAnIpThatHasAnsweredAsOftenAsAllowedWithinTheMinutesSet()
        Dim client = site.AdminClient()
        Dim surveyId = AddSurvey(client, "Once in half an hour survey")
        client.Get("admin/Survey/surveyedit.aspx?surveyId=" & surveyId)
        ' Allows at most one answer per IP within 30 minutes.
        client.PostBack("admin/Survey/surveyedit.aspx?surveyId=" & surveyId, New Dictionary(Of String, String) From {{"txtIpRepeatNum", "1"}, {"txtIpRepeatTimes", "30"}}, "btnOk")
        Dim visitor As New SiteClient()
        visitor.Get("Survey/show.aspx?id=" & surveyId)
        ' Posted with hidden fields only, so the answer carries no choices; it is still accepted.
        Assert.Contains("Thanks", visitor.PostBack("Survey/show.aspx?id=" & surveyId, Nothing))
        ' The second answer from the same IP is refused. The reply joins the page's own message
        ' with the survey's failure text, "Refused".
        Assert.Contains("您的IP投票次数已满。 Refused", visitor.PostBack("Survey/show.aspx?id=" & surveyId, Nothing))
        Assert.Equal(1L, site.Scalar("SELECT COUNT(*) FROM tordevik_SurveyAnswers WHERE SurveyId = @p0", surveyId))
        ' Moving the stored vote 40 minutes back puts it outside the 30-minute window, so the same
        ' IP may answer again. SQLite's datetime applies the modifier.
        site.Execute("UPDATE tordevik_SurveyAnswers SET VoteDate = datetime(VoteDate, '-40 minutes') WHERE SurveyId = @p0", surveyId)
        Assert.Contains("Thanks", visitor.PostBack("Survey/show.aspx?id=" & surveyId, Nothing))
        Assert.Equal(2L, site.Scalar("SELECT COUNT(*) FROM tordevik_SurveyAnswers WHERE SurveyId = @p0", surveyId))
    End Sub

    <Fact>
    Public Sub SurveyWithTheVerifyCodeRefusesAWrongCode()
        Dim client = site.AdminClient()
        Dim surveyId = AddSurvey(client, "Coded survey")
        client.Get("admin/Survey/surveyedit.aspx?surveyId=" & surveyId)
        ' "0" turns the verify code on, which the page's image tag then shows.
        client.PostBack("admin/Survey/surveyedit.aspx?surveyId=" & surveyId, New Dictionary(Of String, String) From {{"rdIsCheckCode", "0"}}, "btnOk")
        Dim visitor As New SiteClient()
        Assert.Contains("<img src=""../admin/antibot.ashx""", visitor.Get("Survey/show.aspx?id=" & surveyId))
        ' The code image is fetched, as the page's img would be, before the wrong code is posted;
        ' its content is not read.
        visitor.GetBytes("admin/antibot.ashx")
        Assert.Contains("验证码不正确。 Refused", visitor.PostBack("Survey/show.aspx?id=" & surveyId, New Dictionary(Of String, String) From {{"code", "no-code"}}))
        ' The refused answer must leave no row.
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_SurveyAnswers WHERE SurveyId = @p0", surveyId))
    End Sub

End Class
