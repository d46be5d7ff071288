' Stores content surveys and their items, each call opening a new Database and running one command
' or batch. Items belong to a survey through SurveyId. GetItems orders them by ShowOrder and then
' ItemId, and DeleteSurvey removes the items before the survey. Both save methods choose between
' INSERT and UPDATE from an id of 0.
Namespace Tordevik.DAL

    ''' <summary>The content surveys (tordevik_ContentSurveys) and their items (tordevik_ContentSurveyItems).</summary>
    Public Class ContentSurveyBll

        Public Function GetSurveys() As DataTable
            Return New Data.Database().CustomSql("SELECT * FROM tordevik_ContentSurveys ORDER BY SurveyId DESC").ToDataTable()
        End Function

        ''' <summary>The content survey's row, or Nothing when there is none.</summary>
        Public Function GetSurvey(ByVal surveyId As Integer) As DataRow
            Return FirstRow(New Data.Database().CustomSql("SELECT * FROM tordevik_ContentSurveys WHERE SurveyId = @SurveyId").AddInputParameter("SurveyId", surveyId))
        End Function

        ''' <summary>Saves the content survey, a new one when surveyId is 0.</summary>
        Public Sub SaveSurvey(ByVal surveyId As Integer, ByVal surveyName As String, ByVal allowMultiElection As Boolean, ByVal maxElectionCount As Integer, ByVal template As String, ByVal isEnable As Boolean)
            ' Both statements share one parameter chain, and the INSERT leaves @SurveyId unused.
            ' The new survey's id is not returned to the caller.
            Call New Data.Database().CustomSql(If(surveyId = 0,
                "INSERT INTO tordevik_ContentSurveys (SurveyName, AllowMultiElection, MaxElectionCount, Template, IsEnable) VALUES (@SurveyName, @AllowMultiElection, @MaxElectionCount, @Template, @IsEnable)",
                "UPDATE tordevik_ContentSurveys SET SurveyName = @SurveyName, AllowMultiElection = @AllowMultiElection, MaxElectionCount = @MaxElectionCount, Template = @Template, IsEnable = @IsEnable WHERE SurveyId = @SurveyId")) _
                .AddInputParameter("SurveyId", surveyId).AddInputParameter("SurveyName", surveyName).AddInputParameter("AllowMultiElection", allowMultiElection) _
                .AddInputParameter("MaxElectionCount", maxElectionCount).AddInputParameter("Template", template).AddInputParameter("IsEnable", isEnable).ExecuteNonQuery()
        End Sub

        ''' <summary>Deletes the content survey with its items.</summary>
        Public Sub DeleteSurvey(ByVal surveyId As Integer)
            ' Items are deleted first in the same batch, so none are left with the SurveyId of a
            ' removed survey.
            Call New Data.Database().CustomSql("DELETE FROM tordevik_ContentSurveyItems WHERE SurveyId = @SurveyId; DELETE FROM tordevik_ContentSurveys WHERE SurveyId = @SurveyId") _
                .AddInputParameter("SurveyId", surveyId).ExecuteNonQuery()
        End Sub

        Public Function GetItems(ByVal surveyId As Integer) As DataTable
            ' ItemId breaks ties. Items 7 and 4 that both have ShowOrder 1 come back as 4 and then
            ' 7.
            Return New Data.Database().CustomSql("SELECT * FROM tordevik_ContentSurveyItems WHERE SurveyId = @SurveyId ORDER BY ShowOrder, ItemId") _
                .AddInputParameter("SurveyId", surveyId).ToDataTable()
        End Function

        Public Function GetItem(ByVal itemId As Integer) As DataRow
            Return FirstRow(New Data.Database().CustomSql("SELECT * FROM tordevik_ContentSurveyItems WHERE ItemId = @ItemId").AddInputParameter("ItemId", itemId))
        End Function

        ''' <summary>Saves the item, a new one of survey <paramref name="surveyId"/> when itemId is 0.</summary>
        Public Sub SaveItem(ByVal itemId As Integer, ByVal surveyId As Integer, ByVal itemName As String, ByVal showOrder As Integer, ByVal isEnable As Boolean)
            ' The UPDATE never sets SurveyId, so surveyId matters only for a new item and an
            ' existing item stays in its survey.
            Call New Data.Database().CustomSql(If(itemId = 0,
                "INSERT INTO tordevik_ContentSurveyItems (SurveyId, ItemName, ShowOrder, IsEnable) VALUES (@SurveyId, @ItemName, @ShowOrder, @IsEnable)",
                "UPDATE tordevik_ContentSurveyItems SET ItemName = @ItemName, ShowOrder = @ShowOrder, IsEnable = @IsEnable WHERE ItemId = @ItemId")) _
                .AddInputParameter("ItemId", itemId).AddInputParameter("SurveyId", surveyId).AddInputParameter("ItemName", itemName) _
                .AddInputParameter("ShowOrder", showOrder).AddInputParameter("IsEnable", isEnable).ExecuteNonQuery()
        End Sub

        Public Sub DeleteItem(ByVal itemId As Integer)
            ' Removes only the item row; its survey is left as it is.
            Call New Data.Database().CustomSql("DELETE FROM tordevik_ContentSurveyItems WHERE ItemId = @ItemId").AddInputParameter("ItemId", itemId).ExecuteNonQuery()
        End Sub

    End Class

End Namespace
