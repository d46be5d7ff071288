Option Strict On
Option Explicit On

Imports Tordevik.Web
Namespace Global.ASP
Partial Public Class admin_menu_addmoduleoperation_aspx
End Class
End Namespace
