Namespace member.message

    ''' <summary>~/member/message/outbox.aspx[?page=N]: the messages that the member has sent and keeps (see <see cref="BoxPage"/>).</summary>
    Public Class outbox
        Inherits BoxPage

        Protected WithEvents form1 As HtmlForm

        Protected Overrides ReadOnly Property Box As Tordevik.DAL.PrivateMessageBll.MessageBox
            Get
                Return Tordevik.DAL.PrivateMessageBll.MessageBox.Outbox
            End Get
        End Property

    End Class

End Namespace
