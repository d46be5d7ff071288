' Load looks up the message by id among the member's and keeps it only when it is a draft, which
' Render needs to choose between the form and the not-found text. A GET fills the form from the
' draft; a valid POST sends it, falling back to the draft's attachment, then deletes the draft.
Namespace member.message

    ''' <summary>~/member/message/editmessage.aspx?id=: sends the member's draft, as it was kept or edited (see <see cref="SendPage"/>);
    ''' the draft goes once sent, and its attachment goes with the message unless another is posted.</summary>
    Public Class editmessage
        Inherits SendPage

        Protected WithEvents form1 As HtmlForm

        Private draft As DataRow

        Private Sub editmessage_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            draft = Messages.GetMessage(Val(Request.QueryString("id")), CurrentUser.UserName)
            If draft Is Nothing OrElse Not draft("IsDraft") Then
                draft = Nothing
                Return
            End If
            ' Set on every request, so the cue also shows after a refused post.
            If CStr(draft("Accessorie")) <> "" Then Fields("AccessorieCue") = "已有附件" & ChrW(&H201C) & IO.Path.GetFileName(draft("Accessorie")) & ChrW(&H201D) & "，上传新附件将替换它。"
            If Request.HttpMethod <> "POST" Then
                Fields("Recipients") = draft("Recipient")
                Fields("Subject") = draft("Subject")
                Fields("Content") = draft("Content")
            ElseIf Posted() AndAlso Send(draft("Accessorie")) Then
                ' Reached only when Send succeeded; a refused post keeps the draft.
                Messages.Delete(Tordevik.DAL.PrivateMessageBll.MessageBox.Drafts, CurrentUser.UserName, CInt(draft("MessageId")))
                Response.Redirect("draftbox.aspx")
            End If
        End Sub

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            If draft Is Nothing Then
                writer.Write("草稿不存在")
            Else
                MyBase.Render(writer)
            End If
        End Sub

    End Class

End Namespace
