Namespace Manage.Users

    ''' <summary>~/admin/Users/viewbaseinfo.aspx?userId=N: shows the user's name, email and approval.</summary>
    Public Class viewbaseinfo
        Inherits UserPage

        Protected WithEvents bntBack As Button
        Protected WithEvents lblEmail As Label
        Protected WithEvents lblIsApproved As Label
        Protected WithEvents lblUserName As Label

    End Class

End Namespace
