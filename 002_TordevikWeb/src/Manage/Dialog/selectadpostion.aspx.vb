Namespace Manage.Dialog

    ''' <summary>~/admin/Dialog/selectadpostion.aspx: the dialog that chooses ad positions, through the page's web service.</summary>
    Public Class selectadpostion
        Inherits Base

        Protected WithEvents ScriptManagerProxy1 As ScriptManagerProxy

    End Class

End Namespace
