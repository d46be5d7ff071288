' Holds the list master page's five content placeholders, through which each list page fills its
' navigator, seahchbox, menu, contentlist and pages regions.
Namespace Manage
    ''' <summary>Code-behind of ~/admin/list.master, the lists' master page (inside main.Master).</summary>
    Public Class list
        Inherits MasterBase

        Protected WithEvents navigator As ContentPlaceHolder
        Protected WithEvents seahchbox As ContentPlaceHolder
        Protected WithEvents menu As ContentPlaceHolder
        Protected WithEvents contentlist As ContentPlaceHolder
        Protected WithEvents pages As ContentPlaceHolder
    End Class
End Namespace
