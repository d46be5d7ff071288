Namespace Manage.Menu

    ''' <summary>~/admin/News/updatenewsproperties.aspx?propertyId=N: edits a news property (the compiled page names it under Menu).</summary>
    Public Class updatenewsproperties
        Inherits News.addnewsproperties
    End Class

End Namespace
