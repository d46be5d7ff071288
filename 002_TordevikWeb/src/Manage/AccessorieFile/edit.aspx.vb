' Edits a text file inside an attachment place's folder. On first load it shows the file's path, a
' link back to its folder and its contents, and saving writes the text box back over the file.
' Root and RelativePath come from the inherited Init handler, which runs before Load.
Namespace Manage.AccessorieFile

    ''' <summary>~/admin/AccessorieFile/edit.aspx?serverId=N&amp;path=FILE: edits a text file of a place for attachments; back to its folder.</summary>
    Public Class edit
        Inherits FilePage

        Protected WithEvents showTemName As HtmlGenericControl
        Protected WithEvents tempFileA As HtmlAnchor
        Protected WithEvents txtFileContent As TextBox
        Protected WithEvents btnOk As Tordevik.Control.Button
        Protected WithEvents btnReturn As Tordevik.Control.Button

        Private Sub edit_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' Only the first request fills the controls, so a postback keeps the edited text
            ' rather than rereading the file.
            If IsPostBack Then Return
            ' Root is Nothing when serverId names no place. A path outside the folder becomes "",
            ' which names the folder itself, so File.Exists fails.
            If Root Is Nothing OrElse Not IO.File.Exists(FullPath(RelativePath)) Then
                ShowMessage("编辑附件", "文件不存在。", "filelist.aspx?serverId=" & serverId)
                Return
            End If
            showTemName.InnerText = "/" & RelativePath
            ' FolderPath keeps the part before the last slash, so "css/site.css" gives "css" and
            ' the link opens the folder that holds this file.
            tempFileA.HRef = "filelist.aspx?serverId=" & serverId & "&path=" & Server.UrlEncode(FolderPath())
            txtFileContent.Text = IO.File.ReadAllText(FullPath(RelativePath))
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            IO.File.WriteAllText(FullPath(RelativePath), txtFileContent.Text)
            ShowMessage("编辑附件", "文件已保存。", "filelist.aspx?serverId=" & serverId & "&path=" & Server.UrlEncode(FolderPath()))
        End Sub

        Protected Sub btnReturn_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("filelist.aspx?serverId=" & serverId & "&path=" & Server.UrlEncode(FolderPath()))
        End Sub

    End Class

End Namespace
