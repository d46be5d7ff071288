' Renames a file or folder of an attachment place while keeping a file's extension. The first
' request checks the path exists, records in hidden fields whether it is a folder, and splits a
' file name into an editable base and a fixed extension. On OK the new name is rebuilt and checked
' by service.common.IsFileName. It is refused if a file or folder of that name already exists in
' the same folder, and otherwise the item is moved. Each outcome is reported with a link back to
' the folder's list.
Namespace Manage.Dialog

    ''' <summary>~/admin/Dialog/editfilename.aspx?serverId=N&amp;path=FILE: renames a file (its extension stays) or folder of a place for
    ''' attachments, as the attachment file list browses them; a name that <see cref="service.common.checkFileName"/> refuses is refused.</summary>
    Public Class editfilename
        Inherits AccessorieFile.FilePage

        Protected WithEvents ValidatorContainer2 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnOk As Button
        Protected WithEvents endName, txtNewsNameTip As HtmlGenericControl
        Protected WithEvents hidEditFilePath, hidEditType As HiddenField
        Protected WithEvents labLodName As Label
        Protected WithEvents sumMenu As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtNewsName As TextBox

        Protected Overrides ReadOnly Property RightPage As String
            Get
                Return "AccessorieFile/filelist.aspx"
            End Get
        End Property

        ''' <summary>The list of the folder that holds the file.</summary>
        Private Function ListUrl() As String
            ' The folder path is URL-encoded so separators and spaces survive in the query string.
            Return "~/admin/AccessorieFile/filelist.aspx?serverId=" & serverId & "&path=" & Server.UrlEncode(FolderPath())
        End Function

        Private Sub editfilename_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            If Root Is Nothing OrElse RelativePath = "" OrElse Not (IO.File.Exists(FullPath(RelativePath)) OrElse IO.Directory.Exists(FullPath(RelativePath))) Then
                ShowMessage("修改名称", "文件不存在。", ListUrl())
                Return
            End If
            Dim isFolder As Boolean = IO.Directory.Exists(FullPath(RelativePath))
            hidEditFilePath.Value = RelativePath
            hidEditType.Value = If(isFolder, "folder", "file")
            labLodName.Text = IO.Path.GetFileName(RelativePath)
            ' E.g. report.pdf shows report in the box and .pdf beside it; a folder keeps its full
            ' name, dots included.
            txtNewsName.Text = If(isFolder, labLodName.Text, IO.Path.GetFileNameWithoutExtension(labLodName.Text))
            endName.InnerText = If(isFolder, "", IO.Path.GetExtension(labLodName.Text))
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            Dim isFolder As Boolean = hidEditType.Value = "folder"
            ' The extension is taken again from the label, which keeps its text across the
            ' postback; e.g. " draft " becomes draft.pdf after Trim.
            Dim name As String = txtNewsName.Text.Trim() & If(isFolder, "", IO.Path.GetExtension(labLodName.Text))
            If Not service.common.IsFileName(name) Then
                ShowMessage("修改名称", "名称中含有非法字符。", ListUrl())
                Return
            End If
            ' Combining with the old item's own folder keeps the rename inside that folder.
            Dim target As String = IO.Path.Combine(IO.Path.GetDirectoryName(FullPath(RelativePath)), name)
            ' Both kinds are checked, so a file cannot take a folder's name or the reverse; Move
            ' would otherwise throw on an existing target.
            If IO.File.Exists(target) OrElse IO.Directory.Exists(target) Then
                ShowMessage("修改名称", "该名称已被占用。", ListUrl())
                Return
            End If
            If isFolder Then
                IO.Directory.Move(FullPath(RelativePath), target)
            Else
                IO.File.Move(FullPath(RelativePath), target)
            End If
            ' Reports the new name with a link back to the same folder's list.
            ShowMessage("修改名称", "名称已修改为 " & name & "。", ListUrl())
        End Sub

    End Class

End Namespace
