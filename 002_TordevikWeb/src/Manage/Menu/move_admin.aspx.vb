Namespace Manage.Menu
Partial Class move_admin
    Inherits Tordevik.web.SM.MoveMenu
End Class
End Namespace
