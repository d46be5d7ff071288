Namespace Tordevik.DAL

    ''' <summary>The private messages (tordevik_PrivateMessages) between users, named by their user names; an unsent message is its sender's draft.</summary>
    Public Class PrivateMessageBll

        ''' <summary>The number of messages sent to the user that the user has read, or has not.</summary>
        Public Function CountReceived(ByVal userName As String, ByVal isRead As Boolean) As Integer
            Return CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_PrivateMessages WHERE Recipient = @UserName AND IsDraft = 0 AND IsRead = @IsRead") _
                .AddInputParameter("UserName", userName).AddInputParameter("IsRead", isRead).ToScalar())
        End Function

        ''' <summary>The number of messages that the user has sent (<paramref name="isDraft"/> False) or keeps as drafts.</summary>
        Public Function CountSent(ByVal userName As String, ByVal isDraft As Boolean) As Integer
            Return CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_PrivateMessages WHERE Sender = @UserName AND IsDraft = @IsDraft") _
                .AddInputParameter("UserName", userName).AddInputParameter("IsDraft", isDraft).ToScalar())
        End Function

    End Class

End Namespace
