Namespace member

    ''' <summary>
    ''' Base of the member area's pages (~/member/): a visitor who has not signed in is sent to the front
    ''' sign-in page, ~/login.aspx.
    ''' </summary>
    Public Class Base
        Inherits PageBase

        ''' <summary>The member signed in for this session.</summary>
        Protected Property CurrentUser As Tordevik.MembershipModule.Entity.UserInfo

        ''' <summary>The page's template in the site's template folder: the page's path from the site's root, as a .tordevik file.</summary>
        Protected ReadOnly Property TemplateFile As String
            Get
                Return IO.Path.ChangeExtension(AppRelativeVirtualPath.Substring(2), ".tordevik")
            End Get
        End Property

        Protected Overrides Sub OnInit(ByVal e As EventArgs)
            CurrentUser = New Tordevik.MembershipModule.BLL.Users().GetCurrentUser()
            If CurrentUser Is Nothing Then Response.Redirect("~/login.aspx")
            MyBase.OnInit(e)
        End Sub

    End Class

End Namespace
