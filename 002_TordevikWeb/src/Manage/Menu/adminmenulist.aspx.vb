Namespace Manage.Menu
Partial Class adminmenulist
    Inherits Tordevik.web.Manage.SM.AdminMenuList
End Class
End Namespace
