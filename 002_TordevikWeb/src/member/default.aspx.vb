Namespace member

    ''' <summary>~/member/default.aspx, a page of the member area (its markup holds no controls).</summary>
    Public Class _default
        Inherits Base
    End Class

End Namespace
