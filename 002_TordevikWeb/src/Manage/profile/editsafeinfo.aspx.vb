Namespace Manage.profile

    ''' <summary>~/admin/profile/editsafeinfo.aspx: edits the signed-in user's own record, as the Users page does for any user.</summary>
    Public Class editsafeinfo
        Inherits Users.editsafeinfo

        Protected WithEvents ValidatorContainer2 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer6 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer7 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents txtPasswordAnswerTip As HtmlGenericControl
        Protected WithEvents txtPasswordQuestionTip As HtmlGenericControl

    End Class

End Namespace
