' Edits one score type's six values under the prefix "score" plus N; these are the keys
' scoressetting reads to fill its table. N comes from the query string and is clamped to 1 through
' 8 each time Score is read, so the label, the load and the save all use the same type. After
' saving, the page returns to scoressetting.aspx instead of showing a message.
Namespace Manage.Settings

    ''' <summary>~/admin/Settings/updatescoresetting.aspx?score=N: score type N (1 to 8, the users' ExtScoreN): its name, unit, rate to the standard unit, and the points given at the start, for a comment and for a contribution.</summary>
    Public Class updatescoresetting
        Inherits SettingsForm

        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer19 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer2 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer3 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer4 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer5 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents btnSave As Tordevik.Control.Button
        Protected WithEvents labType As Literal
        Protected WithEvents sumSiteSetting As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtComment As Tordevik.Control.TextBox
        Protected WithEvents txtCommentTip As HtmlGenericControl
        Protected WithEvents txtContribute As Tordevik.Control.TextBox
        Protected WithEvents txtContributeTip As HtmlGenericControl
        Protected WithEvents txtName As Tordevik.Control.TextBox
        Protected WithEvents txtNameTip As HtmlGenericControl
        Protected WithEvents txtRate As Tordevik.Control.TextBox
        Protected WithEvents txtRateTip As HtmlGenericControl
        Protected WithEvents txtStart As Tordevik.Control.TextBox
        Protected WithEvents txtStartTip As HtmlGenericControl
        Protected WithEvents txtUnit As Tordevik.Control.TextBox
        Protected WithEvents txtUnitTip As HtmlGenericControl

        ''' <summary>The score type, from 1 to 8.</summary>
        Private ReadOnly Property Score As Integer
            Get
                ' Val then clamping: "3" gives 3, a missing or empty value gives 0 and becomes 1,
                ' and "12" becomes 8. For "2.7", Val gives 2.7, and the conversion of the Double
                ' to Integer rounds it to 3.
                Return Math.Min(8, Math.Max(1, Val(Request.QueryString("score"))))
            End Get
        End Property

        Private Function Fields() As WebControl()
            Return {txtName, txtUnit, txtRate, txtStart, txtComment, txtContribute}
        End Function

        Private Sub updatescoresetting_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' Set on every request, including postbacks, so the label always matches the clamped
            ' type.
            labType.Text = "ExtScore" & Score
            ' For score=3, the keys read are "score3.txtName" through "score3.txtContribute".
            If Not IsPostBack Then LoadSettings("score" & Score, Fields())
        End Sub

        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            ' Uses the same prefix as loading, so the values land on the keys scoressetting looks
            ' up.
            SaveSettings("score" & Score, Fields())
            Response.Redirect("scoressetting.aspx")
        End Sub

        ''' <summary>
        ''' Shadows the SettingsForm handler, so Back returns to the score list instead of the
        ''' desktop.
        ''' </summary>
        Protected Shadows Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("scoressetting.aspx")
        End Sub

    End Class

End Namespace
