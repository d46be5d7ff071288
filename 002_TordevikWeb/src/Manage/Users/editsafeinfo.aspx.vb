' Declares the password, safe email and password question controls for UserPage. The password box
' is never filled, because Password is hidden from ControlsOf. A new password is saved through
' SetPassword only when the box is not empty, and the other boxes save as columns of their names.
Namespace Manage.Users

    ''' <summary>~/admin/Users/editsafeinfo.aspx?userId=N: edits the user's password, safe email and password question.</summary>
    Public Class editsafeinfo
        Inherits UserPage

        Protected WithEvents ValidatorContainer3 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer5 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack As Button
        Protected WithEvents btnOk As Tordevik.Control.Button
        Protected WithEvents summary1 As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtPassword As TextBox
        Protected WithEvents txtPasswordAnswer As TextBox
        Protected WithEvents txtPasswordQuestion As TextBox
        Protected WithEvents txtPasswordTip As HtmlGenericControl
        Protected WithEvents txtRePassword As TextBox
        Protected WithEvents txtRePasswordTip As HtmlGenericControl
        Protected WithEvents txtSafeEmail As TextBox
        Protected WithEvents txtSafeEmailTip As HtmlGenericControl

    End Class

End Namespace
