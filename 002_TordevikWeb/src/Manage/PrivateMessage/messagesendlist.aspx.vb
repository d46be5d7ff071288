' Shows the outbox through MessageBoxPage, which does the listing and deleting; this page names
' the box, its pager and the page that reads a sent message.
Namespace Manage.PrivateMessage

    ''' <summary>~/admin/PrivateMessage/messagesendlist.aspx: the outbox.</summary>
    Public Class messagesendlist
        Inherits MessageBoxPage

        Protected WithEvents MessageSendPage As Wuqi.Webdiyer.AspNetPager

        Protected Overrides ReadOnly Property Box As Tordevik.DAL.PrivateMessageBll.MessageBox
            Get
                Return Tordevik.DAL.PrivateMessageBll.MessageBox.Outbox
            End Get
        End Property

        Protected Overrides ReadOnly Property Pager As Wuqi.Webdiyer.AspNetPager
            Get
                Return MessageSendPage
            End Get
        End Property

        Protected Overrides ReadOnly Property OpenPage As String
            Get
                ' Sent messages open on the outbox's read page.
                Return "messagesendview.aspx"
            End Get
        End Property

        ''' <summary>
        ''' Binds the page the pager asks for.
        ''' </summary>
        Protected Sub MessageSendPage_PageChanging(ByVal src As Object, ByVal e As Wuqi.Webdiyer.PageChangingEventArgs)
            Bind(e.NewPageIndex)
        End Sub

    End Class

End Namespace
