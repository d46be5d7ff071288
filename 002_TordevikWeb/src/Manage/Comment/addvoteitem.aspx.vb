Namespace Manage.Comment

    ''' <summary>~/admin/Comment/addvoteitem.aspx?groupId=N: adds an item to a comment vote group.</summary>
    Public Class addvoteitem
        Inherits editvoteitem
    End Class

End Namespace
