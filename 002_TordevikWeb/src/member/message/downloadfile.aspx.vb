Namespace member.message

    ''' <summary>~/member/message/downloadfile.aspx?id=: sends the attachment of a message of the member's, by its own name.</summary>
    Public Class downloadfile
        Inherits Base

        Protected WithEvents form1 As HtmlForm

        Private Sub downloadfile_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Dim message As DataRow = New Tordevik.DAL.PrivateMessageBll().GetMessage(Val(Request.QueryString("id")), CurrentUser.UserName)
            If message IsNot Nothing AndAlso CStr(message("Accessorie")) <> "" Then Manage.PrivateMessage.dowloadfile.Transmit(Response, message("Accessorie"))
        End Sub

        ''' <summary>What the page shows when it has sent no attachment.</summary>
        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            writer.Write("附件不存在")
        End Sub

    End Class

End Namespace
