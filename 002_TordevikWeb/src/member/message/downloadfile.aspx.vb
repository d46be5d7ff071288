Namespace member.message

    ''' <summary>~/member/message/downloadfile.aspx, a page of the member area (its markup: an empty form).</summary>
    Public Class downloadfile
        Inherits Base

        Protected WithEvents form1 As HtmlForm

    End Class

End Namespace
