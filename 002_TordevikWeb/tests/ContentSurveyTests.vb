''' <summary>The content surveys and their items (admin/ContentSurvey).</summary>
<Collection("site")>
Public Class ContentSurveyTests

    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    <Fact>
    Public Sub ContentSurveyIsAddedListedEditedAndDeleted()
        Dim client = site.AdminClient()
        Const Add = "admin/ContentSurvey/contentadd.aspx"
        client.Get(Add)
        Assert.Contains("调查模板不能为空。", client.PostBack(Add, New Dictionary(Of String, String) From {{"txtSurveyName", "Article vote"}, {"txtTemplate", ""}}, "btnOk"))
        client.PostBack(Add, New Dictionary(Of String, String) From {{"txtSurveyName", "Article vote"}, {"txtTemplate", "vote.htm"}}, "btnOk")
        Assert.EndsWith("/admin/ContentSurvey/contentlist.aspx", client.LastUrl)
        Dim id = CInt(site.Scalar("SELECT SurveyId FROM tordevik_ContentSurveys WHERE SurveyName = 'Article vote'"))
        Assert.Matches(">Article vote</span>[\s\S]*?>\s*是\s*</td>", client.Get("admin/ContentSurvey/contentlist.aspx"))

        Dim edit = "admin/ContentSurvey/contentedit.aspx?surveyId=" & id
        Assert.Contains("value=""vote.htm""", client.Get(edit))
        client.PostBack(edit, New Dictionary(Of String, String) From {{"txtMaxElectionCount", "3"}, {"rblAllowMultiElection", "0"}}, "btnOk")
        Assert.Equal(3L, site.Scalar("SELECT MaxElectionCount FROM tordevik_ContentSurveys WHERE SurveyId = @p0", id))

        Dim list = client.Get("admin/ContentSurvey/contentlist.aspx")
        Dim delete = Regex.Match(list, ">Article vote</span>[\s\S]*?__doPostBack\(&#39;([^&]+LinkDelete)&#39;").Groups(1).Value
        client.PostBack("admin/ContentSurvey/contentlist.aspx", Nothing, eventTarget:=delete)
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_ContentSurveys WHERE SurveyId = @p0", id))
    End Sub

    <Fact>
    Public Sub ItemsAreAddedListedEditedAndDeleted()
        Dim client = site.AdminClient()
        client.Get("admin/ContentSurvey/contentadd.aspx")
        client.PostBack("admin/ContentSurvey/contentadd.aspx", New Dictionary(Of String, String) From {{"txtSurveyName", "Item vote"}, {"txtTemplate", "vote.htm"}}, "btnOk")
        Dim surveyId = CInt(site.Scalar("SELECT SurveyId FROM tordevik_ContentSurveys WHERE SurveyName = 'Item vote'"))
        Dim items = "admin/ContentSurvey/contentitemlist.aspx?surveyId=" & surveyId
        Assert.Contains("href=""contentitemadd.aspx?surveyId=" & surveyId & """", client.Get(items))
        Dim add = "admin/ContentSurvey/contentitemadd.aspx?surveyId=" & surveyId
        client.Get(add)
        Assert.Contains("选项名称不能为空。", client.PostBack(add, New Dictionary(Of String, String) From {{"txtItemName", ""}}, "btnOk"))
        client.PostBack(add, New Dictionary(Of String, String) From {{"txtItemName", "Useful"}, {"txtShowOrder", "1"}}, "btnOk")
        Assert.EndsWith("/" & items, client.LastUrl)
        Dim itemId = CInt(site.Scalar("SELECT ItemId FROM tordevik_ContentSurveyItems WHERE SurveyId = @p0", surveyId))
        Assert.Contains("<td>Useful</td>", client.Get(items))

        Assert.Contains("type=&quot;checkbox&quot; name=&quot;contentSurvey" & surveyId & "&quot; value=&quot;" & itemId & "&quot; /&gt;Useful",
            client.Get("admin/Dialog/contentsurvey.aspx?surveyId=" & surveyId))

        Dim edit = "admin/ContentSurvey/contentitemedit.aspx?itemId=" & itemId
        Assert.Contains("value=""Useful""", client.Get(edit))
        client.PostBack(edit, New Dictionary(Of String, String) From {{"txtItemName", "Very useful"}}, "btnOk")
        Assert.Equal("Very useful", site.Scalar("SELECT ItemName FROM tordevik_ContentSurveyItems WHERE ItemId = @p0", itemId))

        Dim delete = Regex.Match(client.Get(items), "__doPostBack\(&#39;([^&]+LinkDelete)&#39;").Groups(1).Value
        client.PostBack(items, Nothing, eventTarget:=delete)
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_ContentSurveyItems WHERE SurveyId = @p0", surveyId))
    End Sub

End Class
