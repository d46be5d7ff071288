Namespace Manage.Dialog

    ''' <summary>~/admin/Dialog/contentsurvey.aspx?surveyId=N: the html of content survey N's enabled items, to put into
    ''' a content template (check boxes where several may be chosen, else radio buttons).</summary>
    Public Class contentsurvey
        Inherits Base

        Protected WithEvents cancelButton As Tordevik.Control.Button
        Protected WithEvents txtSurveyItem As TextBox

        Private Sub contentsurvey_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim bll As New Tordevik.DAL.ContentSurveyBll()
            Dim row As DataRow = bll.GetSurvey(GetInt("surveyId", 0))
            If row Is Nothing Then Return
            Dim inputType As String = If(CBool(row("AllowMultiElection")), "checkbox", "radio")
            txtSurveyItem.Text = "<div class=""contentSurvey"">" & HttpUtility.HtmlEncode(row("SurveyName")) & vbCrLf & String.Concat(bll.GetItems(CInt(row("SurveyId"))).Select("IsEnable = True").Select(
                Function(item) "<label><input type=""" & inputType & """ name=""contentSurvey" & row("SurveyId").ToString() & """ value=""" & item("ItemId").ToString() & """ />" & HttpUtility.HtmlEncode(item("ItemName")) & "</label>" & vbCrLf)) & "</div>"
        End Sub

    End Class

End Namespace
