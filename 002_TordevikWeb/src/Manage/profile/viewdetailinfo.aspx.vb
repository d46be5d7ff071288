Namespace Manage.profile

    ''' <summary>~/admin/profile/viewdetailinfo.aspx: shows the signed-in user's own record, as the Users page does for any user.</summary>
    Public Class viewdetailinfo
        Inherits Users.viewdetailinfo

    End Class

End Namespace
