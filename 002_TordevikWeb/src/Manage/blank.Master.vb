Namespace Manage
    ''' <summary>Code-behind of ~/admin/blank.Master, the master page of dialogs and frames.</summary>
    Public Class blank
        Inherits MasterBase

        Protected WithEvents Head1 As HtmlHead
        Protected WithEvents script As Literal
        Protected WithEvents ScriptManager1 As ScriptManager
        Protected WithEvents content As ContentPlaceHolder
        Protected WithEvents form1 As HtmlForm
    End Class
End Namespace
