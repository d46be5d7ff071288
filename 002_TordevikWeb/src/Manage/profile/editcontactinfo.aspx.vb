Namespace Manage.profile

    ''' <summary>~/admin/profile/editcontactinfo.aspx: edits the signed-in user's own record, as the Users page does for any user.</summary>
    Public Class editcontactinfo
        Inherits Users.editcontactinfo

    End Class

End Namespace
