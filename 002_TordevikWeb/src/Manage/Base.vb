Namespace Manage

    ''' <summary>
    ''' Base of the admin pages. The compiled pages read their static markup from a string resource
    ''' that this source does not hold, so the two members that read it are shadowed: the pages
    ''' show their controls without that markup.
    ''' </summary>
    Public Class Base
        Inherits System.Web.UI.Page

        Protected Shadows Function ReadStringResource() As Object
            Return Nothing
        End Function

        Protected Shadows Function CreateResourceBasedLiteralControl(ByVal offset As Integer, ByVal size As Integer, ByVal fAsciiOnly As Boolean) As LiteralControl
            Return New LiteralControl()
        End Function

        ''' <summary>Shows the outcome of the page's work on ~/admin/Dialog/message.aspx, with a link back to
        ''' <paramref name="backUrl"/> (relative to this page).</summary>
        Protected Sub ShowMessage(ByVal title As String, ByVal message As String, ByVal backUrl As String)
            Response.Redirect("~/admin/Dialog/message.aspx?title=" & Server.UrlEncode(title) & "&message=" & Server.UrlEncode(message) & "&url=" & Server.UrlEncode(ResolveUrl(backUrl)))
        End Sub

    End Class

    ''' <summary>Base of the admin master pages; see <see cref="Base"/> for the string resource.</summary>
    Public Class MasterBase
        Inherits System.Web.UI.MasterPage

        Protected Shadows Function ReadStringResource() As Object
            Return Nothing
        End Function

        Protected Shadows Function CreateResourceBasedLiteralControl(ByVal offset As Integer, ByVal size As Integer, ByVal fAsciiOnly As Boolean) As LiteralControl
            Return New LiteralControl()
        End Function

    End Class

    ''' <summary>Base of the admin user controls; see <see cref="Base"/> for the string resource.</summary>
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
