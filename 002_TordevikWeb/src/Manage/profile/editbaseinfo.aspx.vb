Namespace Manage.profile

    ''' <summary>~/admin/profile/editbaseinfo.aspx: edits the signed-in user's own record, as the Users page does for any user.</summary>
    Public Class editbaseinfo
        Inherits Users.editbaseinfo

        Protected WithEvents ApprovedNoItem As ListItem
        Protected WithEvents ApprovedYesItem As ListItem
        Protected WithEvents EmailRegexValidator As Tordevik.Control.Validator.InputStringClientValidator
        Protected WithEvents LockedOutNoItem As ListItem
        Protected WithEvents LockedOutYesItem As ListItem

    End Class

End Namespace
