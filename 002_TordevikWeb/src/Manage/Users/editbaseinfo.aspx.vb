' Declares the controls that UserPage binds for email, approval and lock, while UserPage does the
' loading and saving. Only the email box and the two lists are written back.
Namespace Manage.Users

    ''' <summary>~/admin/Users/editbaseinfo.aspx?userId=N: edits the user's email, approval and lock.</summary>
    Public Class editbaseinfo
        Inherits UserPage

        Protected WithEvents ValidatorContainer5 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack As Button
        Protected WithEvents btnOk As Tordevik.Control.Button
        Protected WithEvents rblIsApproved As RadioButtonList
        Protected WithEvents rblIsLockedOut As RadioButtonList
        Protected WithEvents summary1 As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtEmail As TextBox
        Protected WithEvents txtEmailTip As HtmlGenericControl
        ''' <summary>
        ''' This is a Label, so the user name is shown but never saved.
        ''' </summary>
        Protected WithEvents txtUserName As Label

    End Class

End Namespace
