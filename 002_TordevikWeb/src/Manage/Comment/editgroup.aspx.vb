Namespace Manage.Comment

    ''' <summary>~/admin/Comment/editgroup.aspx?groupId=N: renames a comment vote group.</summary>
    Public Class editgroup
        Inherits addgroup
    End Class

End Namespace
