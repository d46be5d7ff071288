' Composes a new message, prefilled as a reply when replyid names one of the user's messages.
' Sending goes through MessageForm.Send; keeping a draft saves the typed fields without sending.
Namespace Manage.PrivateMessage

    ''' <summary>~/admin/PrivateMessage/messagesend.aspx: sends a message, or keeps it as a draft; with replyid, a reply to that message.</summary>
    Public Class messagesend
        Inherits MessageForm

        Protected WithEvents btnDraft As Tordevik.Control.Button

        Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            ' Val turns a missing or non-numeric replyid into 0. The lookup is made with the
            ' user's name, and no row means a blank form.
            Dim message As DataRow = Messages.GetMessage(Val(Request.QueryString("replyid")), CurrentUser.UserName)
            If message Is Nothing Then Return
            ' A reply goes back to the original sender, and the subject gets the reply prefix.
            txtSendToUser.Text = message("Sender")
            txtSubject.Text = "回复：" & message("Subject")
        End Sub

        Protected Sub btnSend_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' An empty fallback attachment means only an uploaded file is attached.
            If Send("") Then ShowMessage("发送成功", "短消息已发送。", "messagelist.aspx")
        End Sub

        Protected Sub btnDraft_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' The recipients are saved as the typed text, without the user check that Send makes,
            ' so a draft may name users that do not exist until it is sent.
            If Not Page.IsValid Then Return
            Messages.SaveDraft(CurrentUser.UserName, txtSendToUser.Text, txtSubject.Text, txtContent.Text, SaveAccessorie(FileUpload1.PostedFile, ""))
            ShowMessage("保存成功", "短消息已存入草稿箱。", "messagedraft.aspx")
        End Sub

    End Class

End Namespace
