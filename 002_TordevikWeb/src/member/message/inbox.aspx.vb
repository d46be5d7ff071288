Namespace member

    ''' <summary>~/member/message/inbox.aspx, a page of the member area (its markup holds no controls).</summary>
    Public Class inbox
        Inherits Base
    End Class

End Namespace
