Namespace member.message

    ''' <summary>~/member/message/viewmessage.aspx, a page of the member area (its markup: an empty form).</summary>
    Public Class viewmessage
        Inherits Base

        Protected WithEvents form1 As HtmlForm

    End Class

End Namespace
