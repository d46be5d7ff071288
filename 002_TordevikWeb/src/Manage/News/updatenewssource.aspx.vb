Namespace Manage.News

    ''' <summary>~/admin/News/updatenewssource.aspx?sourceId=N: edits a news source.</summary>
    Public Class updatenewssource
        Inherits addnewssource
    End Class

End Namespace
