' Shows the inbox through MessageBoxPage and adds a read filter taken from the query string. That
' filter reaches Bind through the IsRead override and is echoed in a caption.
Namespace Manage.PrivateMessage

    ''' <summary>~/admin/PrivateMessage/messagelist.aspx: the inbox, all messages or (isread=0/1) those not read or read.</summary>
    Public Class messagelist
        Inherits MessageBoxPage

        Protected WithEvents literalIsRead As Literal
        Protected WithEvents messagePage As Wuqi.Webdiyer.AspNetPager

        Protected Overrides ReadOnly Property Box As Tordevik.DAL.PrivateMessageBll.MessageBox
            Get
                Return Tordevik.DAL.PrivateMessageBll.MessageBox.Inbox
            End Get
        End Property

        Protected Overrides ReadOnly Property Pager As Wuqi.Webdiyer.AspNetPager
            Get
                Return messagePage
            End Get
        End Property

        Protected Overrides ReadOnly Property OpenPage As String
            Get
                Return "messageview.aspx"
            End Get
        End Property

        ''' <summary>
        ''' Maps isread to the filter; for example, isread=0 lists unread, isread=1 lists read, and
        ''' a missing value or any other value, such as isread=2, lists all.
        ''' </summary>
        Protected Overrides ReadOnly Property IsRead As Boolean?
            Get
                ' The match is exact text, so values such as " 1" or "true" fall through to
                ' Nothing.
                Select Case Request.QueryString("isread")
                    Case "0"
                        Return False
                    Case "1"
                        Return True
                End Select
                Return Nothing
            End Get
        End Property

        Private Sub messagelist_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' Runs on every load, postbacks included, so the caption always matches the filter; it
            ' uses the same IsRead that Bind passes to List.
            literalIsRead.Text = If(IsRead.HasValue, If(IsRead.Value, "已读", "未读"), "全部")
        End Sub

        ''' <summary>
        ''' Binds the page the pager asks for.
        ''' </summary>
        Protected Sub messagePage_PageChanging(ByVal src As Object, ByVal e As Wuqi.Webdiyer.PageChangingEventArgs)
            Bind(e.NewPageIndex)
        End Sub

    End Class

End Namespace
