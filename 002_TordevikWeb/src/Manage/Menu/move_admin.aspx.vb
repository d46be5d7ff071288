Namespace Manage.Menu
Partial Public Class move_admin
    Inherits Tordevik.web.SM.MoveMenu
End Class
End Namespace
