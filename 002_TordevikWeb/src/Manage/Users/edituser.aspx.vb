' Declares the controls of the other user-edit pages all at once, so UserPage loads and saves the
' whole record in one form: contact, detail, safety, approval, lock and scores. Only text boxes
' and lists write back; txtUserName and lblRegular are labels and only display. Because txtScore
' and all eight ExtScore boxes are present, btnCount works here as it does on editscore. dplPic
' gets the avatar list.
Namespace Manage.Users

    ''' <summary>~/admin/Users/edituser.aspx?userId=N: edits all of the user's record.</summary>
    Public Class edituser
        Inherits UserPage

        Protected WithEvents Button6 As Tordevik.Control.Button
        ''' <summary>
        ''' Label1 to Label8, like the ValidatorContainer and Button6 members, match no name that
        ''' UserPage builds, so it leaves them alone.
        ''' </summary>
        Protected WithEvents Label1 As Label
        Protected WithEvents Label2 As Label
        Protected WithEvents Label3 As Label
        Protected WithEvents Label4 As Label
        Protected WithEvents Label5 As Label
        Protected WithEvents Label6 As Label
        Protected WithEvents Label7 As Label
        Protected WithEvents Label8 As Label
        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer10 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer100 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer3 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer5 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer6 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer67 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer68 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer7 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer8 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer9 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnCount As Tordevik.Control.Button
        Protected WithEvents btnOk As Tordevik.Control.Button
        Protected WithEvents dplIDType As DropDownList
        Protected WithEvents dplPic As DropDownList
        ''' <summary>
        ''' Shows the column Regular, if the row has one, through ShowUser's label path. ReadUser
        ''' skips it because a Label is not editable.
        ''' </summary>
        Protected WithEvents lblRegular As Label
        ''' <summary>
        ''' For both lists, "0" selects yes and "1" selects no, on load and on save.
        ''' </summary>
        Protected WithEvents rblIsApproved As RadioButtonList
        Protected WithEvents rblIsLockedOut As RadioButtonList
        ''' <summary>
        ''' rblSex and rblSignStatus select by the stored number; Names is used only for labels.
        ''' </summary>
        Protected WithEvents rblSex As RadioButtonList
        Protected WithEvents rblSignStatus As RadioButtonList
        Protected WithEvents summary1 As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtAddress As TextBox
        Protected WithEvents txtAvatarHeight As TextBox
        Protected WithEvents txtAvatarUrl As TextBox
        Protected WithEvents txtAvatarWidth As TextBox
        Protected WithEvents txtBirthDate As TextBox
        Protected WithEvents txtCharacter As TextBox
        Protected WithEvents txtEducation As TextBox
        Protected WithEvents txtEmail As TextBox
        Protected WithEvents txtEmailTip As HtmlGenericControl
        ''' <summary>
        ''' Each ExtScore box maps to column ExtScoreN. No LiteralScoreN is declared here, so the
        ''' scores show only in these boxes.
        ''' </summary>
        Protected WithEvents txtExtScore1 As TextBox
        Protected WithEvents txtExtScore1Tip As HtmlGenericControl
        Protected WithEvents txtExtScore2 As TextBox
        Protected WithEvents txtExtScore2Tip As HtmlGenericControl
        Protected WithEvents txtExtScore3 As TextBox
        Protected WithEvents txtExtScore3Tip As HtmlGenericControl
        Protected WithEvents txtExtScore4 As TextBox
        Protected WithEvents txtExtScore4Tip As HtmlGenericControl
        Protected WithEvents txtExtScore5 As TextBox
        Protected WithEvents txtExtScore5Tip As HtmlGenericControl
        Protected WithEvents txtExtScore6 As TextBox
        Protected WithEvents txtExtScore6Tip As HtmlGenericControl
        Protected WithEvents txtExtScore7 As TextBox
        Protected WithEvents txtExtScore7Tip As HtmlGenericControl
        Protected WithEvents txtExtScore8 As TextBox
        Protected WithEvents txtExtScore8Tip As HtmlGenericControl
        Protected WithEvents txtFax As TextBox
        Protected WithEvents txtHobbies As TextBox
        Protected WithEvents txtIDCard As TextBox
        Protected WithEvents txtIntroduction As TextBox
        Protected WithEvents txtJob As TextBox
        Protected WithEvents txtLastSchool As TextBox
        Protected WithEvents txtLocation As TextBox
        Protected WithEvents txtMSN As TextBox
        Protected WithEvents txtMobile As TextBox
        Protected WithEvents txtNation As TextBox
        Protected WithEvents txtNativePlace As TextBox
        Protected WithEvents txtNickname As TextBox
        ''' <summary>
        ''' Left empty on load because Password is hidden. Filling it sets a new password after the
        ''' record update.
        ''' </summary>
        Protected WithEvents txtPassword As TextBox
        Protected WithEvents txtPasswordAnswer As TextBox
        Protected WithEvents txtPasswordQuestion As TextBox
        Protected WithEvents txtPasswordTip As HtmlGenericControl
        Protected WithEvents txtPoliticalParties As TextBox
        Protected WithEvents txtPostNum As TextBox
        Protected WithEvents txtQQ As TextBox
        Protected WithEvents txtRePassword As TextBox
        Protected WithEvents txtRePasswordTip As HtmlGenericControl
        Protected WithEvents txtRealName As TextBox
        Protected WithEvents txtSafeEmail As TextBox
        Protected WithEvents txtSafeEmailTip As HtmlGenericControl
        ''' <summary>
        ''' Filled by btnCount from the eight boxes above, then saved with the others.
        ''' </summary>
        Protected WithEvents txtScore As TextBox
        Protected WithEvents txtSignature As TextBox
        Protected WithEvents txtSkype As TextBox
        Protected WithEvents txtTelphone As TextBox
        ''' <summary>
        ''' This is a label, so the name is displayed but cannot be changed here.
        ''' </summary>
        Protected WithEvents txtUserName As Label
        Protected WithEvents txtWebsite As TextBox
        Protected WithEvents txtYahooIM As TextBox

    End Class

End Namespace
