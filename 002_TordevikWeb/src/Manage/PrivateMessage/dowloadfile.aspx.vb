Namespace Manage.PrivateMessage

    ''' <summary>~/admin/PrivateMessage/dowloadfile.aspx?id=: sends the attachment of a message of the user's, by its own name.</summary>
    Public Class dowloadfile
        Inherits Base

        Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Dim message As DataRow = New Tordevik.DAL.PrivateMessageBll().GetMessage(Val(Request.QueryString("id")), CurrentUser.UserName)
            If message Is Nothing OrElse CStr(message("Accessorie")) = "" Then
                ShowMessage("附件不存在", "此短消息没有附件。", "messagelist.aspx")
            End If
            Response.ContentType = "application/octet-stream"
            Response.AddHeader("Content-Disposition", "attachment; filename=" & Server.UrlPathEncode(IO.Path.GetFileName(message("Accessorie"))))
            Response.TransmitFile(Server.MapPath(message("Accessorie")))
            Response.End()
        End Sub

    End Class

End Namespace
