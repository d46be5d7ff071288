' Edits the main score and the eight extended scores through UserPage, and btnCount can recompute
' the main score as the sum of the eight before saving. Each txtExtScoreN box maps to column
' ExtScoreN and txtScore maps to Score. All are saved as whole numbers through Val.
Namespace Manage.Users

    ''' <summary>~/admin/Users/editscore.aspx?userId=N: edits the user's scores.</summary>
    Public Class editscore
        Inherits UserPage

        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer2 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer3 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer4 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer5 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer6 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer7 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer8 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack As Button
        ''' <summary>
        ''' UserPage.btnCount_Click fills txtScore only; the sum is stored when btnOk is pressed.
        ''' </summary>
        Protected WithEvents btnCount As Tordevik.Control.Button
        Protected WithEvents btnOk As Tordevik.Control.Button
        Protected WithEvents summary1 As Tordevik.Control.Validator.ValidatorSummary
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
        ''' <summary>
        ''' btnCount_Click needs this box and all eight ExtScore boxes, which is why every one is
        ''' declared.
        ''' </summary>
        Protected WithEvents txtScore As TextBox

    End Class

End Namespace
