Namespace Manage.profile

    ''' <summary>~/admin/profile/viewbaseinfo.aspx: shows the signed-in user's own record, as the Users page does for any user.</summary>
    Public Class viewbaseinfo
        Inherits Users.viewbaseinfo

    End Class

End Namespace
