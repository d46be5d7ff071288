' Counts the signed-in user's private messages and writes the results into the widget's total
' label and four count links. Each link points at the admin message page for its box. InitData
' looks up the user name once. It asks PrivateMessageBll for received counts split by the read
' flag and for sent counts split by the draft flag, then hands each count to Show.
Namespace Manage.UserControls.Widgets.PrivateMessage

    ''' <summary>~/admin/UserControls/Widgets/PrivateMessage/widget.ascx: the signed-in user's messages: drafts, received (read and unread) and sent.</summary>
    Public Class widget
        Inherits Tordevik.Web.Manage.UserControl.Widget

        Protected WithEvents HyperLinkDraftBox As HyperLink
        Protected WithEvents Label1 As Label
        Protected WithEvents HyperLinkRead As HyperLink
        Protected WithEvents HyperLinkNotRead As HyperLink
        Protected WithEvents HyperLinkOutBox As HyperLink

        Public Overrides Sub InitData()
            Dim userName As String = New Tordevik.MembershipModule.BLL.Users().GetCurrentUser().UserName
            Dim messages As New Tordevik.DAL.PrivateMessageBll()
            Dim read As Integer = messages.CountReceived(userName, True)
            Dim notRead As Integer = messages.CountReceived(userName, False)
            ' The total covers received messages only, read plus unread. For example, 3 read and 2
            ' unread show 5, and sent messages and drafts are not added.
            Label1.Text = read + notRead
            Show(HyperLinkRead, read, "messagelist.aspx")
            Show(HyperLinkNotRead, notRead, "messagelist.aspx")
            Show(HyperLinkOutBox, messages.CountSent(userName, False), "messagesendlist.aspx")
            Show(HyperLinkDraftBox, messages.CountSent(userName, True), "messagedraft.aspx")
        End Sub

        ''' <summary>
        ''' Writes the count as the link text and roots the page under ~/admin/PrivateMessage/. For
        ''' example, messagedraft.aspx becomes ~/admin/PrivateMessage/messagedraft.aspx.
        ''' </summary>
        Private Shared Sub Show(ByVal link As HyperLink, ByVal count As Integer, ByVal page As String)
            link.Text = count
            link.NavigateUrl = "~/admin/PrivateMessage/" & page
        End Sub

    End Class

End Namespace
