Namespace Manage.profile

    ''' <summary>~/admin/profile/editdetailinfo.aspx: edits the signed-in user's own record, as the Users page does for any user.</summary>
    Public Class editdetailinfo
        Inherits Users.editdetailinfo

        Protected WithEvents isSign As HtmlTableRow

    End Class

End Namespace
