Namespace member.message

    ''' <summary>
    ''' ~/member/message/viewmessage.aspx?id=: a message of the member's (received or sent) through the page's template,
    ''' its fields HTML text and its attachment (Accessorie) a link to downloadfile.aspx; one received is marked read. The
    ''' template's reply opens sendmessage.aspx?replyid=.
    ''' </summary>
    Public Class viewmessage
        Inherits Base

        Protected WithEvents form1 As HtmlForm

        Private message As DataRow

        Private Sub viewmessage_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Dim messages As New Tordevik.DAL.PrivateMessageBll()
            message = messages.GetMessage(Val(Request.QueryString("id")), CurrentUser.UserName)
            If message IsNot Nothing Then messages.MarkRead(message("MessageId"), CurrentUser.UserName)
        End Sub

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            If message Is Nothing Then
                writer.Write("短消息不存在")
                Return
            End If
            Dim fields As Func(Of String, Object) = FrontTemplate.RowFields(message)
            Dim accessorie As String = If(CStr(message("Accessorie")) = "", "",
                "<a href=""downloadfile.aspx?id=" & message("MessageId") & """>" & Server.HtmlEncode(IO.Path.GetFileName(message("Accessorie"))) & "</a>")
            writer.Write(FrontTemplate.Text(Me, TemplateFile, Function(name) If(name = "Accessorie", accessorie, HttpUtility.HtmlEncode(fields(name)))))
        End Sub

    End Class

End Namespace
