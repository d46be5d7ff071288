Namespace Manage.Dialog

    ''' <summary>~/admin/Dialog/selectadhtmltype.aspx: the dialog that chooses the kind of ad HTML to write.</summary>
    Public Class selectadhtmltype
        Inherits Base
    End Class

End Namespace
