Namespace member.message

    ''' <summary>~/member/message/editmessage.aspx, a page of the member area (its markup: an empty form).</summary>
    Public Class editmessage
        Inherits Base

        Protected WithEvents form1 As HtmlForm

    End Class

End Namespace
