Namespace member.message

    ''' <summary>
    ''' Base of the two pages that send a message of the member's (sendmessage.aspx, editmessage.aspx): the page's template
    ''' (member/message/sendmessage.tordevik, editmessage.tordevik), whose form posts recipients (user names split by commas), subject, content, attachment (a file)
    ''' and save (the outbox keeps the message); its fields Recipients, Subject, Content, AccessorieCue and Message (why a
    ''' post was refused) are HTML text.
    ''' </summary>
    Public MustInherit Class SendPage
        Inherits Base

        Protected ReadOnly Messages As New Tordevik.DAL.PrivateMessageBll()

        ''' <summary>The form's fields: what was posted, else the page's own values.</summary>
        Protected ReadOnly Fields As New Dictionary(Of String, String) From {{"Recipients", ""}, {"Subject", ""}, {"Content", ""}, {"AccessorieCue", ""}, {"Message", ""}}

        ''' <summary>Keeps the posted recipients, subject and content for the form; False, with Message saying why, when one of
        ''' them is missing or the recipients or the subject are longer than 100 characters (as the admin's form checks them).</summary>
        Protected Function Posted() As Boolean
            For Each name As String In {"Recipients", "Subject", "Content"}
                Fields(name) = If(Request.Form(name.ToLower()), "")
            Next
            If Trim(Fields("Recipients")) = "" OrElse Fields("Recipients").Length > 100 Then
                Fields("Message") = "收件人不能为空，长度在1-100个字符。"
            ElseIf Trim(Fields("Subject")) = "" OrElse Fields("Subject").Length > 100 Then
                Fields("Message") = "主题不能为空，长度在1-100个字符。"
            ElseIf Trim(Fields("Content")) = "" Then
                Fields("Message") = "短消息内容不能为空。"
            End If
            Return Fields("Message") = ""
        End Function

        ''' <summary>Sends the posted message when every recipient is a user (else Message says which is not), with the uploaded
        ''' attachment or else <paramref name="accessorie"/>; True when sent.</summary>
        Protected Function Send(ByVal accessorie As String) As Boolean
            Dim refusal As String = Nothing
            Dim found As List(Of Tordevik.MembershipModule.Entity.UserInfo) = Manage.PrivateMessage.MessageForm.FindRecipients(Fields("Recipients"), refusal)
            If found Is Nothing Then
                Fields("Message") = refusal
                Return False
            End If
            Messages.Send(CurrentUser.UserName, found.Select(Function(user) user.UserName), Fields("Subject"), Fields("Content"), SaveAccessorie(accessorie), Request.Form("save") IsNot Nothing)
            Return True
        End Function

        ''' <summary>The posted attachment, kept as the admin's are, or <paramref name="accessorie"/> when none was posted.</summary>
        Protected Function SaveAccessorie(ByVal accessorie As String) As String
            Return Manage.PrivateMessage.MessageForm.SaveAccessorie(Request.Files("attachment"), accessorie)
        End Function

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            writer.Write(FrontTemplate.Text(Me, TemplateFile, Function(name) If(Fields.ContainsKey(name), HttpUtility.HtmlEncode(Fields(name)), Nothing)))
        End Sub

    End Class

End Namespace
