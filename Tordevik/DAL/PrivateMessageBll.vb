Namespace Tordevik.DAL

    ''' <summary>The private messages (tordevik_PrivateMessages) between users, named by their user names; an unsent message is its sender's draft.</summary>
    Public Class PrivateMessageBll

        ''' <summary>The boxes of a user: messages received, messages sent (and kept), drafts.</summary>
        Public Enum MessageBox
            Inbox
            Outbox
            Drafts
        End Enum

        ''' <summary>The messages of <paramref name="box"/> of the user @UserName.</summary>
        Private Shared Function InBox(ByVal box As MessageBox) As String
            Select Case box
                Case MessageBox.Inbox
                    Return "Recipient = @UserName AND IsDraft = 0 AND RecipientDeleted = 0"
                Case MessageBox.Outbox
                    Return "Sender = @UserName AND IsDraft = 0 AND SenderDeleted = 0"
                Case Else
                    Return "Sender = @UserName AND IsDraft = 1"
            End Select
        End Function

        ''' <summary>The number of messages sent to the user that the user has read, or has not.</summary>
        Public Function CountReceived(ByVal userName As String, ByVal isRead As Boolean) As Integer
            Return CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_PrivateMessages WHERE " & InBox(MessageBox.Inbox) & " AND IsRead = @IsRead") _
                .AddInputParameter("UserName", userName).AddInputParameter("IsRead", isRead).ToScalar())
        End Function

        ''' <summary>The number of messages that the user has sent (<paramref name="isDraft"/> False) or keeps as drafts.</summary>
        Public Function CountSent(ByVal userName As String, ByVal isDraft As Boolean) As Integer
            Return CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_PrivateMessages WHERE " & InBox(If(isDraft, MessageBox.Drafts, MessageBox.Outbox))) _
                .AddInputParameter("UserName", userName).ToScalar())
        End Function

        ''' <summary>One page (from 1) of the box's messages, newest first, without their content; only those read
        ''' or not when <paramref name="isRead"/> has a value. <paramref name="count"/> gets the number of them all.</summary>
        Public Function List(ByVal box As MessageBox, ByVal userName As String, ByVal isRead As Boolean?, ByVal pageIndex As Integer, ByVal pageSize As Integer, ByRef count As Integer) As DataTable
            Dim where As String = InBox(box) & If(isRead.HasValue, " AND IsRead = @IsRead", "")
            count = CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_PrivateMessages WHERE " & where) _
                .AddInputParameter("UserName", userName).AddInputParameter("IsRead", isRead).ToScalar())
            Return New Data.Database().CustomSql("SELECT MessageId, Sender, Recipient, Subject, SendDate, IsRead FROM (SELECT MessageId, Sender, Recipient, Subject, SendDate, IsRead, " &
                "ROW_NUMBER() OVER (ORDER BY MessageId DESC) AS RowNo FROM tordevik_PrivateMessages WHERE " & where & ") AS Paged WHERE RowNo > @Skip AND RowNo <= @Skip + @PageSize ORDER BY RowNo") _
                .AddInputParameter("UserName", userName).AddInputParameter("IsRead", isRead) _
                .AddInputParameter("Skip", (pageIndex - 1) * pageSize).AddInputParameter("PageSize", pageSize).ToDataTable()
        End Function

        ''' <summary>The message (all its columns) if the user is its sender or the recipient of a sent one, else Nothing.</summary>
        Public Function GetMessage(ByVal messageId As Integer, ByVal userName As String) As DataRow
            Return FirstRow(New Data.Database().CustomSql("SELECT * FROM tordevik_PrivateMessages WHERE MessageId = @MessageId AND (Sender = @UserName OR Recipient = @UserName AND IsDraft = 0)") _
                .AddInputParameter("MessageId", messageId).AddInputParameter("UserName", userName))
        End Function

        ''' <summary>Marks the message sent to the user as read.</summary>
        Public Sub MarkRead(ByVal messageId As Integer, ByVal userName As String)
            Call New Data.Database().CustomSql("UPDATE tordevik_PrivateMessages SET IsRead = 1 WHERE MessageId = @MessageId AND Recipient = @UserName") _
                .AddInputParameter("MessageId", messageId).AddInputParameter("UserName", userName).ExecuteNonQuery()
        End Sub

        ''' <summary>Sends the message to each recipient; the sender's outbox keeps it when <paramref name="keep"/>.</summary>
        Public Sub Send(ByVal sender As String, ByVal recipients As IEnumerable(Of String), ByVal subject As String, ByVal content As String, ByVal accessorie As String, ByVal keep As Boolean)
            For Each recipient As String In recipients
                Add(sender, recipient, subject, content, accessorie, False, Not keep)
            Next
        End Sub

        ''' <summary>Keeps the message as the sender's draft, with the recipients as typed.</summary>
        Public Sub SaveDraft(ByVal sender As String, ByVal recipients As String, ByVal subject As String, ByVal content As String, ByVal accessorie As String)
            Add(sender, recipients, subject, content, accessorie, True, False)
        End Sub

        Private Shared Sub Add(ByVal sender As String, ByVal recipient As String, ByVal subject As String, ByVal content As String, ByVal accessorie As String, ByVal isDraft As Boolean, ByVal senderDeleted As Boolean)
            Call New Data.Database().CustomSql("INSERT INTO tordevik_PrivateMessages (Sender, Recipient, Subject, Content, Accessorie, IsRead, IsDraft, SenderDeleted, RecipientDeleted) " &
                "VALUES (@Sender, @Recipient, @Subject, @Content, @Accessorie, 0, @IsDraft, @SenderDeleted, 0)") _
                .AddInputParameter("Sender", sender).AddInputParameter("Recipient", recipient).AddInputParameter("Subject", subject) _
                .AddInputParameter("Content", content).AddInputParameter("Accessorie", accessorie) _
                .AddInputParameter("IsDraft", isDraft).AddInputParameter("SenderDeleted", senderDeleted).ExecuteNonQuery()
        End Sub

        ''' <summary>Takes the message (every message when <paramref name="messageId"/> is Nothing) out of the user's box:
        ''' a draft is deleted, a sent message leaves the box of this side only.</summary>
        Public Sub Delete(ByVal box As MessageBox, ByVal userName As String, ByVal messageId As Integer?)
            Dim sql As String
            Select Case box
                Case MessageBox.Inbox
                    sql = "UPDATE tordevik_PrivateMessages SET RecipientDeleted = 1"
                Case MessageBox.Outbox
                    sql = "UPDATE tordevik_PrivateMessages SET SenderDeleted = 1"
                Case Else
                    sql = "DELETE FROM tordevik_PrivateMessages"
            End Select
            Call New Data.Database().CustomSql(sql & " WHERE " & InBox(box) & If(messageId.HasValue, " AND MessageId = @MessageId", "")) _
                .AddInputParameter("UserName", userName).AddInputParameter("MessageId", messageId).ExecuteNonQuery()
        End Sub

    End Class

End Namespace
