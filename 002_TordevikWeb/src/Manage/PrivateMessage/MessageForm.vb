Namespace Manage.PrivateMessage

    ''' <summary>
    ''' Base of the two pages that send a message (messagesend.aspx, messagesenddraft.aspx): recipients
    ''' (user names split by commas), subject, content, an attachment and whether the outbox keeps it.
    ''' </summary>
    Public MustInherit Class MessageForm
        Inherits Base

        Protected WithEvents txtSendToUser As Tordevik.Control.TextBox
        Protected WithEvents txtSendToUserTip As HtmlGenericControl
        Protected WithEvents ValidatorContainer19 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents txtSubject As Tordevik.Control.TextBox
        Protected WithEvents txtSubjectTip As HtmlGenericControl
        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents txtContent As Tordevik.Control.TextBox
        Protected WithEvents txtContentTip As HtmlGenericControl
        Protected WithEvents ValidatorContainer3 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents FileUpload1 As FileUpload
        Protected WithEvents literalAccessorieCue As Literal
        Protected WithEvents chkSave As CheckBox
        Protected WithEvents btnSend As Tordevik.Control.Button
        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents sumSiteSetting As Tordevik.Control.Validator.ValidatorSummary

        Protected ReadOnly Messages As New Tordevik.DAL.PrivateMessageBll()

        ''' <summary>Sends the message when the page is valid and every recipient is a user (else the page says which is not),
        ''' with the uploaded attachment or else <paramref name="accessorie"/>; True when sent.</summary>
        Protected Function Send(ByVal accessorie As String) As Boolean
            If Not Page.IsValid Then Return False
            Dim refusal As String = Nothing
            Dim found As List(Of Tordevik.MembershipModule.Entity.UserInfo) = FindRecipients(txtSendToUser.Text, refusal)
            If found Is Nothing Then
                ValidatorContainer19.IsValid = False
                ValidatorContainer19.ErrorMessage = refusal
                Return False
            End If
            Messages.Send(CurrentUser.UserName, found.Select(Function(user) user.UserName), txtSubject.Text, txtContent.Text, SaveAccessorie(FileUpload1.PostedFile, accessorie), chkSave.Checked)
            Return True
        End Function

        ''' <summary>The users that the typed recipients name (user names split by commas, each once); Nothing, with
        ''' <paramref name="refusal"/> saying which name is no user's, when one is not (or none is typed).</summary>
        Friend Shared Function FindRecipients(ByVal typed As String, ByRef refusal As String) As List(Of Tordevik.MembershipModule.Entity.UserInfo)
            Dim names As List(Of String) = typed.Split(","c, "，"c).Select(Function(name) name.Trim()).Where(Function(name) name <> "").Distinct(StringComparer.OrdinalIgnoreCase).ToList()
            Dim users As New Tordevik.MembershipModule.BLL.Users()
            Dim found As List(Of Tordevik.MembershipModule.Entity.UserInfo) = names.Select(Function(name) users.GetUserInfo(name)).ToList()
            Dim unknown As Integer = If(names.Count = 0, 0, found.IndexOf(Nothing))
            If unknown < 0 Then Return found
            refusal = "收件人" & ChrW(&H201C) & If(names.Count = 0, "", names(unknown)) & ChrW(&H201D) & "不存在。"
            Return Nothing
        End Function

        ''' <summary>The uploaded attachment, kept under ~/App_Data/PrivateMessage/ by its own name (served by dowloadfile.aspx),
        ''' or <paramref name="accessorie"/> when none was uploaded.</summary>
        Friend Shared Function SaveAccessorie(ByVal file As HttpPostedFile, ByVal accessorie As String) As String
            If file Is Nothing OrElse file.ContentLength = 0 Then Return accessorie
            Dim path As String = "~/App_Data/PrivateMessage/" & Guid.NewGuid().ToString("N") & "/" & IO.Path.GetFileName(file.FileName)
            IO.Directory.CreateDirectory(HttpContext.Current.Server.MapPath(VirtualPathUtility.GetDirectory(path)))
            file.SaveAs(HttpContext.Current.Server.MapPath(path))
            Return path
        End Function

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("messagelist.aspx")
        End Sub

    End Class

End Namespace
