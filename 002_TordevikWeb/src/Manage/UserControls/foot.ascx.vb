Namespace Manage.UserControls
    ''' <summary>Code-behind of ~/admin/UserControls/foot.ascx, the admin pages' footer.</summary>
    Public Class foot
        Inherits UserControlBase
    End Class
End Namespace
