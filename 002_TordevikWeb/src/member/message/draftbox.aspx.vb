Namespace member.message

    ''' <summary>~/member/message/draftbox.aspx, a page of the member area (its markup: an empty form).</summary>
    Public Class draftbox
        Inherits Base

        Protected WithEvents form1 As HtmlForm

    End Class

End Namespace
