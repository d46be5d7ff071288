Namespace Manage

    ''' <summary>~/admin/default.aspx: the admin frame (its markup alone).</summary>
    Public Class _default
        Inherits Base
    End Class

End Namespace
