Namespace Manage.Dialog

    ''' <summary>~/admin/Dialog/survey.aspx?surveyId=N: the code that puts survey N into a page: its form (txtSurveyItem)
    ''' and its address (TextBoxUrl; the page's script makes the frame code from it).</summary>
    Public Class survey
        Inherits Base

        Protected WithEvents Button1, Button2, cancelButton As Tordevik.Control.Button
        Protected WithEvents TextBoxFrameCode, TextBoxUrl, txtSurveyItem As TextBox

        Private Sub survey_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim row As DataRow = New Tordevik.DAL.SurveyBll().GetSurvey(GetInt("surveyId", 0))
            If row Is Nothing Then Return
            Dim folderUrl As String = New Uri(Request.Url, ResolveUrl("~/Survey/")).ToString()
            TextBoxUrl.Text = folderUrl & "show.aspx?id=" & row("SurveyId").ToString()
            txtSurveyItem.Text = Web.Survey.show.FormHtml(row, folderUrl)
        End Sub

    End Class

End Namespace
