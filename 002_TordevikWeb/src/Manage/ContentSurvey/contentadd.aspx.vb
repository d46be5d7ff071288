' One form that adds or edits a content survey, depending on whether the query carries a non-zero
' surveyId. On the first GET of an edit, the stored survey fills the form, or a message is shown
' if it does not exist. OK saves through SaveSurvey with that id, so 0 stands for a new survey,
' and then goes back to the list. In both yes/no lists "0" means true, both when filling and when
' reading.
Namespace Manage.ContentSurvey

    ''' <summary>~/admin/ContentSurvey/contentadd.aspx: a new content survey; contentedit.aspx?surveyId=N edits
    ''' content survey N with the same form. In the yes/no lists "0" is yes.</summary>
    Public Class contentadd
        Inherits Base

        Protected WithEvents ValidatorContainer1, ValidatorContainer2, ValidatorContainer7 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack, btnOk As Tordevik.Control.Button
        Protected WithEvents rblAllowMultiElection, rblIsEnable As RadioButtonList
        Protected WithEvents summary1 As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtMaxElectionCount, txtSurveyName, txtTemplate As TextBox
        Protected WithEvents txtMaxElectionCountTip, txtSurveyNameTip, txtTemplateTip As HtmlGenericControl

        Private ReadOnly Property SurveyId As Integer
            Get
                ' GetInt falls back to 0 when the query has no usable surveyId, which makes this
                ' an add.
                Return GetInt("surveyId", 0)
            End Get
        End Property

        Private Sub contentadd_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' Postbacks keep the posted values, and an add has nothing to load.
            If IsPostBack OrElse SurveyId = 0 Then Return
            Dim survey As DataRow = New Tordevik.DAL.ContentSurveyBll().GetSurvey(SurveyId)
            If survey Is Nothing Then
                ShowMessage("修改内容调查", "该内容调查不存在。", "contentlist.aspx")
                Return
            End If
            txtSurveyName.Text = survey("SurveyName")
            ' True selects "0" and False selects "1", matching how btnOk_Click reads the list.
            rblAllowMultiElection.SelectedValue = If(CBool(survey("AllowMultiElection")), "0", "1")
            txtMaxElectionCount.Text = survey("MaxElectionCount").ToString()
            txtTemplate.Text = survey("Template")
            rblIsEnable.SelectedValue = If(CBool(survey("IsEnable")), "0", "1")
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            ' Val reads the leading number, so "abc" gives 0 and "3.5" gives 4 through CInt's
            ' rounding to even. Each yes/no is true only when "0" is selected.
            Call New Tordevik.DAL.ContentSurveyBll().SaveSurvey(SurveyId, txtSurveyName.Text, rblAllowMultiElection.SelectedValue = "0",
                CInt(Val(txtMaxElectionCount.Text)), txtTemplate.Text, rblIsEnable.SelectedValue = "0")
            Response.Redirect("contentlist.aspx")
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("contentlist.aspx")
        End Sub

    End Class

    ''' <summary>~/admin/ContentSurvey/contentedit.aspx?surveyId=N: the form of <see cref="contentadd"/> on content survey N.</summary>
    Public Class contentedit
        Inherits contentadd
    End Class

End Namespace
