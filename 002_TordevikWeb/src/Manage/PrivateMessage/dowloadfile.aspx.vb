Namespace Manage.PrivateMessage

    ''' <summary>~/admin/PrivateMessage/dowloadfile.aspx?id=: sends the attachment of a message of the user's, by its own name.</summary>
    Public Class dowloadfile
        Inherits Base

        Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Dim message As DataRow = New Tordevik.DAL.PrivateMessageBll().GetMessage(Val(Request.QueryString("id")), CurrentUser.UserName)
            If message Is Nothing OrElse CStr(message("Accessorie")) = "" Then
                ShowMessage("附件不存在", "此短消息没有附件。", "messagelist.aspx")
            End If
            Transmit(Response, message("Accessorie"))
        End Sub

        ''' <summary>Sends the attachment <paramref name="accessorie"/> (its virtual path) by its own name, and ends the response.</summary>
        Friend Shared Sub Transmit(ByVal response As HttpResponse, ByVal accessorie As String)
            response.ContentType = "application/octet-stream"
            response.AddHeader("Content-Disposition", "attachment; filename=" & HttpUtility.UrlPathEncode(IO.Path.GetFileName(accessorie)))
            response.TransmitFile(HttpContext.Current.Server.MapPath(accessorie))
            response.End()
        End Sub

    End Class

End Namespace
