Namespace Manage
    ''' <summary>Code-behind of ~/admin/form.master, the edit forms' master page (inside main.Master).</summary>
    Public Class form
        Inherits MasterBase

        Protected WithEvents navigator As ContentPlaceHolder
        Protected WithEvents content As ContentPlaceHolder
    End Class
End Namespace
