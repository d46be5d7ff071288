' Shows one sent message to the user who sent it and removes it from the outbox. The message is
' reloaded and checked on every request, postbacks included, so the delete handler acts on a row
' that passed the sender check.
Namespace Manage.PrivateMessage

    ''' <summary>~/admin/PrivateMessage/messagesendview.aspx?id=: reads a message of the outbox; deletes it from the outbox.</summary>
    Public Class messagesendview
        Inherits Base

        Protected WithEvents literalSendTo As Literal
        Protected WithEvents literalSubject As Literal
        Protected WithEvents literalContent As Literal
        Protected WithEvents btnDel As Tordevik.Control.Button
        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents sumSiteSetting As Tordevik.Control.Validator.ValidatorSummary

        ''' <summary>
        ''' Lookups and the delete share this business object.
        ''' </summary>
        Private ReadOnly Messages As New Tordevik.DAL.PrivateMessageBll()
        ''' <summary>
        ''' Set on every load before any button handler runs.
        ''' </summary>
        Private message As DataRow

        Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' Val turns a missing or non-numeric id into 0.
            message = Messages.GetMessage(Val(Request.QueryString("id")), CurrentUser.UserName)
            ' Only the sender may see the message here; otherwise, or when nothing is found, the
            ' user goes back to the outbox list.
            If message Is Nothing OrElse CStr(message("Sender")) <> CurrentUser.UserName Then Response.Redirect("messagesendlist.aspx")
            If IsPostBack Then Return
            ' Each field is encoded because the literals render raw markup.
            literalSendTo.Text = Server.HtmlEncode(message("Recipient"))
            literalSubject.Text = Server.HtmlEncode(message("Subject"))
            literalContent.Text = Server.HtmlEncode(message("Content"))
        End Sub

        Protected Sub btnDel_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Removes the message from the outbox only, through the Outbox box argument.
            Messages.Delete(Tordevik.DAL.PrivateMessageBll.MessageBox.Outbox, CurrentUser.UserName, CInt(message("MessageId")))
            Response.Redirect("messagesendlist.aspx")
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("messagesendlist.aspx")
        End Sub

    End Class

End Namespace
