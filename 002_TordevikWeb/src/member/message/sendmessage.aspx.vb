Namespace member.message

    ''' <summary>~/member/message/sendmessage.aspx[?replyid=]: sends a message of the member's (see <see cref="SendPage"/>), or keeps it
    ''' as a draft when posted with draft; with replyid, a reply to that message of the member's.</summary>
    Public Class sendmessage
        Inherits SendPage

        Protected WithEvents form1 As HtmlForm

        Private Sub sendmessage_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Request.HttpMethod <> "POST" Then
                Dim message As DataRow = Messages.GetMessage(Val(Request.QueryString("replyid")), CurrentUser.UserName)
                If message Is Nothing Then Return
                Fields("Recipients") = message("Sender")
                Fields("Subject") = "回复：" & message("Subject")
            ElseIf Not Posted() Then
                Return
            ElseIf Request.Form("draft") IsNot Nothing Then
                Messages.SaveDraft(CurrentUser.UserName, Fields("Recipients"), Fields("Subject"), Fields("Content"), SaveAccessorie(""))
                Response.Redirect("draftbox.aspx")
            ElseIf Send("") Then
                Response.Redirect("inbox.aspx")
            End If
        End Sub

    End Class

End Namespace
