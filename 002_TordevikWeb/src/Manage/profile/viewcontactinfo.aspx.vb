Namespace Manage.profile

    ''' <summary>~/admin/profile/viewcontactinfo.aspx: shows the signed-in user's own record, as the Users page does for any user.</summary>
    Public Class viewcontactinfo
        Inherits Users.viewcontactinfo

    End Class

End Namespace
