Namespace Manage.Dialog

    ''' <summary>~/admin/Dialog/selectadmaster.aspx: the dialog that chooses an advertiser, through the page's web service.</summary>
    Public Class selectadmaster
        Inherits Base

        Protected WithEvents ScriptManagerProxy1 As ScriptManagerProxy

    End Class

End Namespace
