Namespace member

    ''' <summary>~/member/message/inbox.aspx[?page=N]: the messages sent to the member, unread ones marked (see <see cref="message.BoxPage"/>).</summary>
    Public Class inbox
        Inherits message.BoxPage

        Protected Overrides ReadOnly Property Box As Tordevik.DAL.PrivateMessageBll.MessageBox
            Get
                Return Tordevik.DAL.PrivateMessageBll.MessageBox.Inbox
            End Get
        End Property

    End Class

End Namespace
