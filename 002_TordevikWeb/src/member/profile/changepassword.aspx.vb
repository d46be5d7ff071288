Namespace member.profile

    ''' <summary>~/member/profile/changepassword.aspx, a page of the member area (its markup: an empty form).</summary>
    Public Class changepassword
        Inherits Base

        Protected WithEvents form1 As HtmlForm

    End Class

End Namespace
