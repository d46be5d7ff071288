''' <summary>
''' Base of the pages. The compiled pages read their static markup from a string resource
''' that this source does not hold, so the two members that read it are shadowed: the pages
''' show their controls without that markup.
''' </summary>
Public Class PageBase
    Inherits System.Web.UI.Page

    Protected Shadows Function ReadStringResource() As Object
        Return Nothing
    End Function

    Protected Shadows Function CreateResourceBasedLiteralControl(ByVal offset As Integer, ByVal size As Integer, ByVal fAsciiOnly As Boolean) As LiteralControl
        Return New LiteralControl()
    End Function

End Class

Namespace Manage

    ''' <summary>Base of the admin pages.</summary>
    Public Class Base
        Inherits PageBase

        ''' <summary>The pages' markup sets AutoEventWireup="false": their handlers are wired with Handles only.</summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>The user signed in for this session.</summary>
        Protected Property CurrentUser As Tordevik.MembershipModule.Entity.UserInfo

        ''' <summary>The page whose right opens this one (its path under ~/admin/): the page itself, or, for a dialog, the page it serves.</summary>
        Protected Overridable ReadOnly Property RightPage As String
            Get
                Return AppRelativeVirtualPath.Replace("~/admin/", "")
            End Get
        End Property

        ''' <summary>
        ''' Sends a visitor who has not signed in to the sign-in page, and a user whose roles do not hold
        ''' the page's right (its row in the admin menu) to the message page.
        ''' </summary>
        Protected Overrides Sub OnInit(ByVal e As EventArgs)
            If Not TypeOf Me Is login AndAlso Not TypeOf Me Is Dialog.message Then
                CurrentUser = New Tordevik.MembershipModule.BLL.Users().GetCurrentUser()
                If CurrentUser Is Nothing Then
                    Response.Redirect("~/admin/login.aspx")
                ElseIf Not New Tordevik.MembershipModule.BLL.Modules().HasRight(CurrentUser.UserId, RightPage) Then
                    ShowMessage("没有权限", "您所在的用户组没有打开此页的权限。", "~/admin/desktop.aspx")
                End If
            End If
            MyBase.OnInit(e)
        End Sub

        ''' <summary>Shows the outcome of the page's work on ~/admin/Dialog/message.aspx, with a link back to
        ''' <paramref name="backUrl"/> (relative to this page).</summary>
        Protected Sub ShowMessage(ByVal title As String, ByVal message As String, ByVal backUrl As String)
            Response.Redirect("~/admin/Dialog/message.aspx?title=" & Server.UrlEncode(title) & "&message=" & Server.UrlEncode(message) & "&url=" & Server.UrlEncode(ResolveUrl(backUrl)))
        End Sub

        ''' <summary>The data keys of the grid's rows whose CheckBox1 is checked.</summary>
        Protected Function CheckedKeys(ByVal grid As GridView) As List(Of Object)
            Return (From row As GridViewRow In grid.Rows Where CType(row.FindControl("CheckBox1"), CheckBox).Checked Select grid.DataKeys(row.RowIndex).Value).ToList()
        End Function

        ''' <summary>The whole number that the query string holds under <paramref name="name"/>, else <paramref name="defaultValue"/>.</summary>
        Protected Function GetInt(ByVal name As String, ByVal defaultValue As Integer) As Integer
            Dim value As Integer
            Return If(Integer.TryParse(Request.QueryString(name), value), value, defaultValue)
        End Function

    End Class

    ''' <summary>Base of the admin master pages; see <see cref="PageBase"/> for the string resource.</summary>
    Public Class MasterBase
        Inherits System.Web.UI.MasterPage

        Protected Shadows Function ReadStringResource() As Object
            Return Nothing
        End Function

        Protected Shadows Function CreateResourceBasedLiteralControl(ByVal offset As Integer, ByVal size As Integer, ByVal fAsciiOnly As Boolean) As LiteralControl
            Return New LiteralControl()
        End Function

        ''' <summary>The master page of this one, kept app-relative: Mono resolves a relative path from the
        ''' requested page's folder rather than from this master page's.</summary>
        Public Shadows Property MasterPageFile As String
            Get
                Return MyBase.MasterPageFile
            End Get
            Set(ByVal value As String)
                MyBase.MasterPageFile = VirtualPathUtility.Combine(AppRelativeTemplateSourceDirectory, value)
            End Set
        End Property

    End Class

    ''' <summary>Base of the admin user controls; see <see cref="PageBase"/> for the string resource.</summary>
    Public Class UserControlBase
        Inherits System.Web.UI.UserControl

        Protected Shadows Function ReadStringResource() As Object
            Return Nothing
        End Function

        Protected Shadows Function CreateResourceBasedLiteralControl(ByVal offset As Integer, ByVal size As Integer, ByVal fAsciiOnly As Boolean) As LiteralControl
            Return New LiteralControl()
        End Function

    End Class

End Namespace
