Namespace member

    ''' <summary>
    ''' Base of the member area's pages (~/member/): a visitor who has not signed in is sent to the front
    ''' sign-in page, ~/login.aspx.
    ''' </summary>
    Public Class Base
        Inherits PageBase

        Protected Overrides Sub OnInit(ByVal e As EventArgs)
            If New Tordevik.MembershipModule.BLL.Users().GetCurrentUser() Is Nothing Then Response.Redirect("~/login.aspx")
            MyBase.OnInit(e)
        End Sub

    End Class

End Namespace
