Namespace Manage.PrivateMessage

    ''' <summary>~/admin/PrivateMessage/messagesenddraft.aspx?id=: sends the user's draft, as it was kept or edited; the draft goes
    ''' once sent, and its attachment goes with the message unless another is uploaded.</summary>
    Public Class messagesenddraft
        Inherits MessageForm

        Private draft As DataRow

        Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            draft = Messages.GetMessage(Val(Request.QueryString("id")), CurrentUser.UserName)
            If draft Is Nothing OrElse Not draft("IsDraft") Then Response.Redirect("messagedraft.aspx")
            If IsPostBack Then Return
            txtSendToUser.Text = draft("Recipient")
            txtSubject.Text = draft("Subject")
            txtContent.Text = draft("Content")
            If CStr(draft("Accessorie")) <> "" Then literalAccessorieCue.Text = "已有附件" & ChrW(&H201C) & Server.HtmlEncode(IO.Path.GetFileName(draft("Accessorie"))) & ChrW(&H201D) & "，上传新附件将替换它。"
        End Sub

        Protected Sub btnSend_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Send(draft("Accessorie")) Then Return
            Messages.Delete(Tordevik.DAL.PrivateMessageBll.MessageBox.Drafts, CurrentUser.UserName, CInt(draft("MessageId")))
            ShowMessage("发送成功", "短消息已发送。", "messagedraft.aspx")
        End Sub

    End Class

End Namespace
