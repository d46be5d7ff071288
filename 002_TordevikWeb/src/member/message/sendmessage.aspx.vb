Namespace member.message

    ''' <summary>~/member/message/sendmessage.aspx, a page of the member area (its markup: an empty form).</summary>
    Public Class sendmessage
        Inherits Base

        Protected WithEvents form1 As HtmlForm

    End Class

End Namespace
