' Browses, deletes and edits files under one root folder of the site. filespage turns the query's
' path into a path relative to RootPath and maps it to disk through MapFile, which refuses
' anything that resolves outside the root; every read, write and delete here goes through it.
' filelistpage lists a folder's subfolders and then its files a page at a time, passing each
' entry's relative path back through hidden fields and command arguments. editpage reads and
' writes one file through Content, which each page maps to its own box. The TempletFile pages are
' rooted at the site's template folder, the SiteFile pages at the application root.
Namespace Manage.TempletFile

    ''' <summary>The files of a folder of the site (RootPath, app-relative, ending in "/"): paths below it come in the query's "path", relative to it.</summary>
    Public MustInherit Class filespage
        Inherits Base

        ''' <summary>The site's template folder (its TemplatePath), unless the page names another.</summary>
        Protected Overridable ReadOnly Property RootPath As String
            Get
                ' A TemplatePath of "/templates/" becomes "~/templates/": slashes are trimmed and
                ' one is added back, so the root always ends in "/".
                Return "~/" & New Tordevik.CMS.BaseModule.BLL.Sites().GetSite(0).TemplatePath.Trim("/"c) & "/"
            End Get
        End Property

        ''' <summary>The query's path, relative to RootPath with "/" between names ("" for the root itself).</summary>
        Protected ReadOnly Property RelativePath As String
            Get
                ' A missing path gives "", and "a\b/" becomes "a/b", so paths built from it join
                ' with a single "/".
                Return If(Request.QueryString("path"), "").Replace("\", "/").Trim("/"c)
            End Get
        End Property

        ''' <summary>The file or folder on disk of a path relative to RootPath; one outside RootPath is refused.</summary>
        Protected Function MapFile(ByVal relative As String) As String
            Dim root As String = IO.Path.GetFullPath(Server.MapPath(RootPath))
            ' GetFullPath resolves "..", and Path.Combine returns a rooted second argument as it
            ' is, so both kinds of escape show up in the full path checked below.
            Dim full As String = IO.Path.GetFullPath(IO.Path.Combine(root, relative))
            ' Both sides end in a separator, so the root itself passes while a sibling such as
            ' templates2 does not match templates. With root C:\site\templates, "../web.config"
            ' gives C:\site\web.config and a 403.
            If Not (full & IO.Path.DirectorySeparatorChar).StartsWith(root.TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar) Then Throw New HttpException(403, "The path is outside the folder.")
            Return full
        End Function

        ''' <summary>The folder of a relative path ("" for one at the top).</summary>
        Protected Shared Function ParentOf(ByVal relative As String) As String
            ' "a/b/c" gives "a/b", and "a" gives "", the root.
            Return If(relative.Contains("/"), relative.Substring(0, relative.LastIndexOf("/"c)), "")
        End Function

    End Class

    ''' <summary>A folder's folders and files, a page at a time: open, delete, clear, and links to add, upload and edit.</summary>
    Public MustInherit Class filelistpage
        Inherits filespage

        Protected WithEvents ScriptManagerProxy1 As ScriptManagerProxy
        Protected WithEvents btnAddForder As HyperLink
        Protected WithEvents btnUpLoadFile As HyperLink
        Protected WithEvents clearForderLink As LinkButton
        Protected WithEvents delCheckFile As LinkButton
        Protected WithEvents fileList As Repeater
        Protected WithEvents filePage As Wuqi.Webdiyer.AspNetPager
        Protected WithEvents returnForder As LinkButton
        Protected WithEvents thisForder As Label

        ''' <summary>
        ''' Lower-case extensions whose files get an edit link.
        ''' </summary>
        Private Shared ReadOnly TextFiles As String() = {".tordevik", ".html", ".htm", ".css", ".js", ".txt", ".xml", ".config", ".aspx", ".ascx", ".master"}

        ''' <summary>The folder's app-relative path, which the dialogs take in their "path".</summary>
        Protected ReadOnly Property FolderPath As String
            Get
                ' With RootPath "~/templates/" and RelativePath "a/b", this is "~/templates/a/b/".
                Return RootPath & If(RelativePath = "", "", RelativePath & "/")
            End Get
        End Property

        Private Sub List_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then
                thisForder.Text = HttpUtility.HtmlEncode(FolderPath)
                btnAddForder.NavigateUrl = "../Dialog/createforder.aspx?path=" & HttpUtility.UrlEncode(FolderPath)
                btnUpLoadFile.NavigateUrl = "../Dialog/uploadtemplefile.aspx?path=" & HttpUtility.UrlEncode(FolderPath) & "&list=" & HttpUtility.UrlEncode(RightPage)
                ' The up link is hidden at the root, which has no parent inside it.
                returnForder.Visible = RelativePath <> ""
                Bind()
            End If
        End Sub

        Protected Sub Bind()
            Dim folder As New IO.DirectoryInfo(MapFile(RelativePath))
            ' Folders come first, each group sorted by name; the whole list is built before
            ' paging, so RecordCount is the total.
            Dim entries As New List(Of IO.FileSystemInfo)(folder.GetDirectories().OrderBy(Function(d) d.Name))
            entries.AddRange(folder.GetFiles().OrderBy(Function(f) f.Name))
            filePage.RecordCount = entries.Count
            ' CurrentPageIndex is 1-based: with PageSize 20, page 3 skips 40 entries and takes the
            ' next 20.
            fileList.DataSource = entries.Skip((filePage.CurrentPageIndex - 1) * filePage.PageSize).Take(filePage.PageSize)
            fileList.DataBind()
        End Sub

        Protected Sub fileList_ItemDataBound(ByVal sender As Object, ByVal e As RepeaterItemEventArgs)
            Dim entry As IO.FileSystemInfo = TryCast(e.Item.DataItem, IO.FileSystemInfo)
            If entry Is Nothing Then Return
            ' The entry's path relative to RootPath, the form every later action expects.
            Dim relative As String = If(RelativePath = "", "", RelativePath & "/") & entry.Name
            Dim isFolder As Boolean = TypeOf entry Is IO.DirectoryInfo
            ' The hidden field holds the path that Checked reads back on postback.
            CType(e.Item.FindControl("hiddenCheOpt"), HiddenField).Value = relative
            CType(e.Item.FindControl("fileItemImg"), Image).ImageUrl = "../images/file/" & If(isFolder, "folder", entry.Extension.TrimStart("."c)) & ".gif"
            Dim name As HyperLink = CType(e.Item.FindControl("labFileName"), HyperLink)
            name.Text = HttpUtility.HtmlEncode(entry.Name)
            ' Folders reopen this list one level down, while files link straight to their URL
            ' under the root.
            name.NavigateUrl = If(isFolder, "filelist.aspx?path=" & HttpUtility.UrlEncode(relative), ResolveUrl(RootPath & relative))
            CType(e.Item.FindControl("fileType"), Label).Text = If(isFolder, "文件夹", entry.Extension)
            ' Integer division plus one: 1500 bytes shows 2 KB, 0 bytes shows 1 KB and 2048 bytes
            ' shows 3 KB.
            CType(e.Item.FindControl("fileSize"), Label).Text = If(isFolder, "", (CType(entry, IO.FileInfo).Length \ 1024 + 1) & " KB")
            CType(e.Item.FindControl("fileEditTime"), Label).Text = entry.LastWriteTime.ToString("yyyy-MM-dd HH:mm")
            e.Item.FindControl("updateNameLink").Visible = False
            CType(e.Item.FindControl("delLink"), LinkButton).CommandArgument = relative
            Dim edit As HyperLink = CType(e.Item.FindControl("editTxtLink"), HyperLink)
            ' The extension is lowered before the lookup, so ".HTML" also gets the link.
            edit.Visible = Not isFolder AndAlso TextFiles.Contains(entry.Extension.ToLowerInvariant())
            edit.NavigateUrl = "edit.aspx?path=" & HttpUtility.UrlEncode(relative)
        End Sub

        Private Sub Delete(ByVal relative As String)
            Dim full As String = MapFile(relative)
            ' Folders are removed with all their content, and a path that no longer exists is
            ' ignored.
            If IO.Directory.Exists(full) Then
                IO.Directory.Delete(full, True)
            ElseIf IO.File.Exists(full) Then
                IO.File.Delete(full)
            End If
        End Sub

        Protected Sub fileList_ItemCommand(ByVal source As Object, ByVal e As RepeaterCommandEventArgs)
            If e.CommandName = "delete" Then
                Delete(CStr(e.CommandArgument))
                Bind()
            End If
        End Sub

        ''' <summary>The paths (relative) of the rows whose box is checked.</summary>
        Private Function Checked() As IEnumerable(Of String)
            ' The repeater holds only the page shown, so only checked rows of that page are
            ' returned.
            Return fileList.Items.Cast(Of RepeaterItem)().Where(Function(item) CType(item.FindControl("cheOpt"), CheckBox).Checked).Select(Function(item) CType(item.FindControl("hiddenCheOpt"), HiddenField).Value).ToList()
        End Function

        Protected Sub delCheckFile_Click(ByVal sender As Object, ByVal e As EventArgs)
            For Each relative As String In Checked()
                Delete(relative)
            Next
            Bind()
        End Sub

        ''' <summary>Empties the checked folders.</summary>
        Protected Sub clearForderLink_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Checked files are skipped. Each checked folder remains but loses every child, and
            ' each child passes MapFile again inside Delete.
            For Each relative As String In Checked().Where(Function(r) IO.Directory.Exists(MapFile(r)))
                For Each entry As IO.FileSystemInfo In New IO.DirectoryInfo(MapFile(relative)).GetFileSystemInfos()
                    Delete(relative & "/" & entry.Name)
                Next
            Next
            Bind()
        End Sub

        Protected Sub returnForder_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("filelist.aspx?path=" & HttpUtility.UrlEncode(ParentOf(RelativePath)))
        End Sub

        Protected Sub filePage_PageChanging(ByVal src As Object, ByVal e As Wuqi.Webdiyer.PageChangingEventArgs)
            ' Reads the folder again and binds the slice for the pager's CurrentPageIndex.
            Bind()
        End Sub

    End Class

    ''' <summary>The site's templates (its TemplatePath).</summary>
    Public Class filelist
        Inherits filelistpage

        Protected WithEvents btnAddFile As HyperLink

        Private Sub Templates_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' Set on first load, like the base's links, pointing the dialog at the folder shown.
            If Not IsPostBack Then btnAddFile.NavigateUrl = "../Dialog/addtemplefile.aspx?path=" & HttpUtility.UrlEncode(FolderPath)
        End Sub

    End Class

    ''' <summary>A text file's content, edited and saved.</summary>
    Public MustInherit Class editpage
        Inherits filespage

        Protected WithEvents btnOk As Tordevik.Control.Button
        Protected WithEvents btnReturn As Tordevik.Control.Button
        Protected WithEvents showTemName As HtmlGenericControl
        Protected WithEvents tempFileA As HtmlAnchor

        ''' <summary>
        ''' Each derived page maps this to its own text box, so the load and save code here stays
        ''' shared.
        ''' </summary>
        Protected MustOverride Property Content As String

        Private Sub Edit_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then
                showTemName.InnerText = RelativePath
                tempFileA.HRef = ResolveUrl(RootPath & RelativePath)
                ' ReadAllText detects a byte-order mark, but saving with WriteAllText writes UTF-8
                ' without one, so a file in another encoding is rewritten as UTF-8.
                Content = IO.File.ReadAllText(MapFile(RelativePath))
            End If
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            IO.File.WriteAllText(MapFile(RelativePath), Content)
            ' The message links back to the list of the file's folder.
            ShowMessage("编辑文件", "文件 " & RelativePath & " 已保存。", "filelist.aspx?path=" & HttpUtility.UrlEncode(ParentOf(RelativePath)))
        End Sub

        Protected Sub btnReturn_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("filelist.aspx?path=" & HttpUtility.UrlEncode(ParentOf(RelativePath)))
        End Sub

    End Class

    ''' <summary>
    ''' Template editor whose text lives in TextBoxContent.
    ''' </summary>
    Public Class edit
        Inherits editpage

        Protected WithEvents ScriptManagerProxy1 As ScriptManagerProxy
        Protected WithEvents TextBoxContent As TextBox

        Protected Overrides Property Content As String
            Get
                Return TextBoxContent.Text
            End Get
            Set(ByVal value As String)
                TextBoxContent.Text = value
            End Set
        End Property

    End Class

End Namespace

Namespace Manage.SiteFile

    ''' <summary>The files of the whole site.</summary>
    Public Class filelist
        Inherits TempletFile.filelistpage

        ''' <summary>
        ''' The whole application folder becomes the root, and MapFile still refuses paths above it.
        ''' </summary>
        Protected Overrides ReadOnly Property RootPath As String
            Get
                Return "~/"
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Site file editor rooted like SiteFile.filelist, with its text in txtFileContent.
    ''' </summary>
    Public Class edit
        Inherits TempletFile.editpage

        Protected WithEvents txtFileContent As TextBox

        Protected Overrides ReadOnly Property RootPath As String
            Get
                Return "~/"
            End Get
        End Property

        Protected Overrides Property Content As String
            Get
                Return txtFileContent.Text
            End Get
            Set(ByVal value As String)
                txtFileContent.Text = value
            End Set
        End Property

    End Class

End Namespace
