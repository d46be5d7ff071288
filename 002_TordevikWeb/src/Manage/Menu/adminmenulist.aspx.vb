Namespace Manage.Menu
Partial Public Class adminmenulist
    Inherits Tordevik.web.Manage.SM.AdminMenuList
End Class
End Namespace
