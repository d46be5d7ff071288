Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP

Partial Class admin_roles_edit_aspx
End Class
End Namespace
