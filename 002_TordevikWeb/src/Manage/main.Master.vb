Namespace Manage
    ''' <summary>Code-behind of ~/admin/main.Master, the admin area's outer master page.</summary>
    Public Class main
        Inherits MasterBase

        Protected WithEvents script As Literal
        Protected WithEvents ScriptManager1 As ScriptManager
        Protected WithEvents navigator As ContentPlaceHolder
        Protected WithEvents content As ContentPlaceHolder
        Protected WithEvents form1 As HtmlForm
    End Class
End Namespace
