Namespace member

    ''' <summary>
    ''' Base of the member area's pages (~/member/): a visitor who has not signed in is sent to the front
    ''' sign-in page, ~/login.aspx. The two members that read the pages' string resource are shadowed as in
    ''' <see cref="Manage.Base"/>.
    ''' </summary>
    Public Class Base
        Inherits System.Web.UI.Page

        Protected Shadows Function ReadStringResource() As Object
            Return Nothing
        End Function

        Protected Shadows Function CreateResourceBasedLiteralControl(ByVal offset As Integer, ByVal size As Integer, ByVal fAsciiOnly As Boolean) As LiteralControl
            Return New LiteralControl()
        End Function

        Protected Overrides Sub OnInit(ByVal e As EventArgs)
            If New Tordevik.MembershipModule.BLL.Users().GetCurrentUser() Is Nothing Then Response.Redirect("~/login.aspx")
            MyBase.OnInit(e)
        End Sub

    End Class

End Namespace
