Namespace Manage.Dialog

    ''' <summary>~/admin/Dialog/selectmorepostion.aspx: the dialog that chooses several ad positions, through the page's web service.</summary>
    Public Class selectmorepostion
        Inherits Base

        Protected WithEvents ScriptManagerProxy1 As ScriptManagerProxy
        Protected WithEvents okButton As Tordevik.Control.Button
        Protected WithEvents cancelButton As Tordevik.Control.Button

    End Class

End Namespace
