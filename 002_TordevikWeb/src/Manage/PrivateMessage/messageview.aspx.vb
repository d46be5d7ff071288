' Shows one received message to its recipient, marks it read and offers the reply and delete
' actions. The message is reloaded and checked on every request, so the buttons act on a row that
' passed the recipient check. The attachment is linked through the download page by message id,
' never by its stored path.
Namespace Manage.PrivateMessage

    ''' <summary>~/admin/PrivateMessage/messageview.aspx?id=: reads a message of the inbox (marking it read), with its attachment; replies or deletes it.</summary>
    Public Class messageview
        Inherits Base

        Protected WithEvents literalSender As Literal
        Protected WithEvents literalSubject As Literal
        Protected WithEvents literalAccessorie As Literal
        Protected WithEvents literalContent As Literal
        Protected WithEvents btnReply As Tordevik.Control.Button
        Protected WithEvents btnDel As Tordevik.Control.Button
        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents sumSiteSetting As Tordevik.Control.Validator.ValidatorSummary

        ''' <summary>
        ''' Lookups, marking and deleting share this business object.
        ''' </summary>
        Private ReadOnly Messages As New Tordevik.DAL.PrivateMessageBll()
        ''' <summary>
        ''' Set on every load before any button handler runs.
        ''' </summary>
        Private message As DataRow

        Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' Val turns a missing or non-numeric id into 0.
            message = Messages.GetMessage(Val(Request.QueryString("id")), CurrentUser.UserName)
            ' Only the recipient may read the message here; any other user, or a missing message,
            ' goes back to the inbox list.
            If message Is Nothing OrElse CStr(message("Recipient")) <> CurrentUser.UserName Then Response.Redirect("messagelist.aspx")
            If IsPostBack Then Return
            ' Each field is encoded because the literals render raw markup.
            literalSender.Text = Server.HtmlEncode(message("Sender"))
            literalSubject.Text = Server.HtmlEncode(message("Subject"))
            literalContent.Text = Server.HtmlEncode(message("Content"))
            ' The link carries only the message id, so the download page must look the message up
            ' again for the user. Only the file name part of the stored path is shown, and it is
            ' encoded.
            If CStr(message("Accessorie")) <> "" Then literalAccessorie.Text = "<a href=""dowloadfile.aspx?id=" & message("MessageId") & """>" & Server.HtmlEncode(IO.Path.GetFileName(message("Accessorie"))) & "</a>"
            ' Marks the message read on first display only, not on postbacks.
            Messages.MarkRead(message("MessageId"), CurrentUser.UserName)
        End Sub

        Protected Sub btnReply_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' The send page uses replyid to prefill the recipient and subject.
            Response.Redirect("messagesend.aspx?replyid=" & message("MessageId"))
        End Sub

        Protected Sub btnDel_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Removes the message from the inbox only, through the Inbox box argument.
            Messages.Delete(Tordevik.DAL.PrivateMessageBll.MessageBox.Inbox, CurrentUser.UserName, CInt(message("MessageId")))
            Response.Redirect("messagelist.aspx")
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("messagelist.aspx")
        End Sub

    End Class

End Namespace
