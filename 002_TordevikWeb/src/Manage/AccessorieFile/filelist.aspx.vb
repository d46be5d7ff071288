' Lists one folder of the attachment place picked by serverId, with links to open subfolders, open
' or edit files, call the client-side EditFolder function, and delete entries. On first load the
' place list is filled from GetServers with the current place preselected, and changing it reloads
' the page with the new serverId. BindFiles then reads the folder on disk and binds its folders,
' then its files, to the repeater, and ItemDataBound builds each row. Links carry serverId and a
' URL-encoded path relative to the place, so moving around is done by GET requests; only deleting
' and going up post back.
Namespace Manage.AccessorieFile

    ''' <summary>
    ''' ~/admin/AccessorieFile/filelist.aspx?serverId=N&amp;path=FOLDER: the folders and files of a place for attachments (chosen in the
    ''' list), opened, edited as text, deleted; up to the folder above.
    ''' </summary>
    Public Class filelist
        Inherits FilePage

        Protected WithEvents ScriptManagerProxy1 As ScriptManagerProxy
        Protected WithEvents accessoriesList As DropDownList
        Protected WithEvents returnForder As LinkButton
        Protected WithEvents btnAddForder As HyperLink
        Protected WithEvents btnUpLoadFile As HyperLink
        Protected WithEvents thisForder As Label
        Protected WithEvents fileList As Repeater

        ''' <summary>
        ''' Extensions in lowercase with their dot; ItemDataBound lowercases each entry's extension
        ''' before the lookup, so .TXT matches as well.
        ''' </summary>
        Private Shared ReadOnly TextTypes As String() = {".txt", ".htm", ".html", ".css", ".js", ".xml"}

        Private Sub filelist_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            For Each place As DataRow In New Tordevik.DAL.AccessorieServerBll().GetServers().Rows
                ' Each place becomes an item whose value is its ServerId, and the one equal to
                ' serverId is preselected.
                accessoriesList.Items.Add(New ListItem(CStr(place("ServerName")), place("ServerId").ToString()) With {.Selected = CInt(place("ServerId")) = serverId})
            Next
            ' Switching place navigates instead of posting back and leaves out path, so the new
            ' place opens at its top folder.
            accessoriesList.Attributes("onchange") = "location.href='filelist.aspx?serverId='+this.value"
            BindFiles()
        End Sub

        Private Sub BindFiles()
            thisForder.Text = Server.HtmlEncode("/" & RelativePath)
            ' When the place has no root or the folder does not exist, only the path label is set
            ' and the repeater stays unbound.
            If Root Is Nothing OrElse Not IO.Directory.Exists(FullPath(RelativePath)) Then Return
            Dim folder As New IO.DirectoryInfo(FullPath(RelativePath))
            ' Folders come first and files after them, each in the order the file system returns.
            ' Both are cast to FileSystemInfo so that one sequence can feed the repeater.
            fileList.DataSource = folder.GetDirectories().Cast(Of IO.FileSystemInfo)().Concat(folder.GetFiles())
            fileList.DataBind()
        End Sub

        Private Function ListUrl(ByVal path As String) As String
            ' Example: serverId 3 and path a/b give filelist.aspx?serverId=3&path=a%2fb.
            Return "filelist.aspx?serverId=" & serverId & "&path=" & Server.UrlEncode(path)
        End Function

        Protected Sub returnForder_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Going up redirects to the list URL for what FolderPath returns, rather than
            ' rebinding in place.
            Response.Redirect(ListUrl(FolderPath()))
        End Sub

        Protected Sub fileList_ItemCommand(ByVal source As Object, ByVal e As RepeaterCommandEventArgs)
            If e.CommandName <> "delete" Then Return
            ' Only the name part of the command argument is joined to the current folder before
            ' FullPath maps it.
            Dim path As String = FullPath(IO.Path.Combine(RelativePath, IO.Path.GetFileName(CStr(e.CommandArgument))))
            ' A folder is removed together with everything inside it. A name that matches neither
            ' a folder nor a file is ignored, and the list just rebinds.
            If IO.Directory.Exists(path) Then
                IO.Directory.Delete(path, True)
            ElseIf IO.File.Exists(path) Then
                IO.File.Delete(path)
            End If
            BindFiles()
        End Sub

        Protected Sub fileList_ItemDataBound(ByVal sender As Object, ByVal e As RepeaterItemEventArgs)
            Dim entry As IO.FileSystemInfo = TryCast(e.Item.DataItem, IO.FileSystemInfo)
            If entry Is Nothing Then Return
            Dim isFolder As Boolean = TypeOf entry Is IO.DirectoryInfo
            ' Slash-joined path relative to the place: at the top folder logo.gif stays logo.gif,
            ' and inside img it becomes img/logo.gif.
            Dim path As String = If(RelativePath = "", "", RelativePath & "/") & entry.Name
            ' The icon is named by the extension without its dot, lowercased: Photo.JPG uses
            ' jpg.gif and folders use folder.gif.
            CType(e.Item.FindControl("fileItemImg"), WebControls.Image).ImageUrl = "../images/file/" & If(isFolder, "folder", entry.Extension.TrimStart("."c).ToLower()) & ".gif"
            With CType(e.Item.FindControl("labFileName"), HyperLink)
                .Text = Server.HtmlEncode(entry.Name)
                ' Folder names reopen this list one level down, and file names go to the edit page
                ' with the same serverId and path.
                .NavigateUrl = If(isFolder, ListUrl(path), "edit.aspx?serverId=" & serverId & "&path=" & Server.UrlEncode(path))
            End With
            CType(e.Item.FindControl("fileType"), Label).Text = If(isFolder, "文件夹", Server.HtmlEncode(entry.Extension))
            ' The size is rounded up to whole KB: 1 byte shows 1 KB, 1025 bytes show 2 KB, and an
            ' empty file shows 0 KB. The cast to FileInfo is only reached for files.
            CType(e.Item.FindControl("fileSize"), Label).Text = If(isFolder, "", Math.Ceiling(CType(entry, IO.FileInfo).Length / 1024).ToString() & " KB")
            CType(e.Item.FindControl("fileEditTime"), Label).Text = entry.LastWriteTime.ToString("yyyy-MM-dd HH:mm")
            ' Each value is JavaScript-string-encoded because it sits inside a single-quoted
            ' literal of the javascript: URL.
            CType(e.Item.FindControl("updateNameLink"), HyperLink).NavigateUrl = "javascript:EditFolder('" & HttpUtility.JavaScriptStringEncode(RelativePath) & "','" & HttpUtility.JavaScriptStringEncode(entry.Name) & "','" & If(isFolder, "folder", "file") & "')"
            ' Only the name is carried, and ItemCommand joins it with the current folder again
            ' when deleting.
            CType(e.Item.FindControl("delLink"), LinkButton).CommandArgument = entry.Name
            With CType(e.Item.FindControl("editTxtLink"), HyperLink)
                .NavigateUrl = "edit.aspx?serverId=" & serverId & "&path=" & Server.UrlEncode(path)
                ' The text-edit link appears only for files whose extension is listed in
                ' TextTypes.
                .Visible = Not isFolder AndAlso TextTypes.Contains(entry.Extension.ToLower())
            End With
        End Sub

    End Class

End Namespace
