Namespace member.message

    ''' <summary>~/member/message/draftbox.aspx[?page=N]: the member's drafts, each opened on editmessage.aspx to be sent (see <see cref="BoxPage"/>).</summary>
    Public Class draftbox
        Inherits BoxPage

        Protected WithEvents form1 As HtmlForm

        Protected Overrides ReadOnly Property Box As Tordevik.DAL.PrivateMessageBll.MessageBox
            Get
                Return Tordevik.DAL.PrivateMessageBll.MessageBox.Drafts
            End Get
        End Property

    End Class

End Namespace
