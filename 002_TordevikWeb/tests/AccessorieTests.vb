''' <summary>The places attachments are kept (admin/AccessorieServer) and their files (admin/AccessorieFile).</summary>
<Collection("site")>
Public Class AccessorieTests

    ''' <summary>
    ''' Fixture of the "site" collection, passed in by the constructor; each test makes its own
    ''' admin client from it.
    ''' </summary>
    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    ''' <summary>
    ''' Builds the add and update form of a place, with the URL and the app-relative physical path
    ''' pointing at one folder: ("Main files", "files1") gives /files1/ and ~/files1/.
    ''' DropDownListIsDefault is set to 1.
    ''' </summary>
    Private Shared Function ServerFields(name As String, folder As String) As Dictionary(Of String, String)
        Return New Dictionary(Of String, String) From {{"txtServerName", name}, {"txtServerUrl", "/" & folder & "/"}, {"txtPhysicalPath", "~/" & folder & "/"}, {"DropDownListIsDefault", "1"}}
    End Function

    <Fact>
    Public Sub ServerIsAddedListedEditedAndDeleted()
        Dim client = site.AdminClient()
        client.Get("admin/AccessorieServer/addaccessorieserver.aspx")
        Dim list = client.PostBack("admin/AccessorieServer/addaccessorieserver.aspx", ServerFields("Main files", "files1"), "btnSave")
        Assert.EndsWith("/admin/AccessorieServer/accessorieserverlist.aspx", client.LastUrl)
        Assert.Contains(">Main files</a>", list)
        ' The new id is read back from the table by the name just saved, since the list page is
        ' only checked for its link text.
        Dim id = site.Scalar("SELECT ServerId FROM tordevik_AccessorieServer WHERE ServerName = 'Main files'").ToString()

        Assert.Contains("value=""~/files1/""", client.Get("admin/AccessorieServer/updateaccessorieserver.aspx?id=" & id))
        client.PostBack("admin/AccessorieServer/updateaccessorieserver.aspx?id=" & id, ServerFields("Old files", "files2"), "btnSave")
        Assert.EndsWith("/admin/AccessorieServer/accessorieserverlist.aspx", client.LastUrl)
        ' Matching on the old id and the new name together shows that the row was updated in place
        ' rather than added again.
        Assert.Equal("~/files2/", site.Scalar("SELECT PhysicalPath FROM tordevik_AccessorieServer WHERE ServerId = @p0 AND ServerName = 'Old files'", id))

        list = client.Get("admin/AccessorieServer/accessorieserverlist.aspx")
        ' The delete is posted as a postback event aimed at the btnDel found beside "Old files" in
        ' the freshly fetched list, with no form fields.
        client.PostBack("admin/AccessorieServer/accessorieserverlist.aspx", Nothing, eventTarget:=Target(list, "btnDel", "Old files"))
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_AccessorieServer WHERE ServerId = @p0", id))
    End Sub

    <Fact>
    Public Sub ServerWithoutNameIsRefused()
        Dim client = site.AdminClient()
        client.Get("admin/AccessorieServer/addaccessorieserver.aspx")
        Assert.Contains("位置名称不能为空", client.PostBack("admin/AccessorieServer/addaccessorieserver.aspx", ServerFields("", "files3"), "btnSave"))
        Assert.EndsWith("/admin/AccessorieServer/addaccessorieserver.aspx", client.LastUrl)
    End Sub

    <Fact>
    Public Sub FilesAreListedEditedAndDeleted()
        Dim client = site.AdminClient()
        client.Get("admin/AccessorieServer/addaccessorieserver.aspx")
        client.PostBack("admin/AccessorieServer/addaccessorieserver.aspx", ServerFields("Attachments", "attach"), "btnSave")
        Dim id = site.Scalar("SELECT ServerId FROM tordevik_AccessorieServer WHERE ServerName = 'Attachments'").ToString()
        ' The folder is made on disk under the place's physical path (~/attach under SiteDir),
        ' which gives the list a subfolder and one file to show.
        Dim folder = IO.Path.Combine(site.SiteDir, "attach", "docs")
        IO.Directory.CreateDirectory(folder)
        IO.File.WriteAllText(IO.Path.Combine(folder, "note.txt"), "first")

        ' The root of the place lists the docs folder as a link, and path=docs then lists the
        ' files inside it.
        Assert.Contains(">docs</a>", client.Get("admin/AccessorieFile/filelist.aspx?serverId=" & id))
        Dim list = client.Get("admin/AccessorieFile/filelist.aspx?serverId=" & id & "&path=docs")
        Assert.Contains(">note.txt</a>", list)

        ' The slash between folder and file is URL-encoded as %2f in the path parameter.
        Dim edit = "admin/AccessorieFile/edit.aspx?serverId=" & id & "&path=docs%2fnote.txt"
        ' The pattern allows whitespace before the content, so a line break at the start of the
        ' textarea still matches.
        Assert.Matches(">\s*first</textarea>", client.Get(edit))
        client.PostBack(edit, New Dictionary(Of String, String) From {{"txtFileContent", "second"}}, "btnOk")
        ' Saving ends on the admin message dialog rather than back on the list.
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Assert.Equal("second", IO.File.ReadAllText(IO.Path.Combine(folder, "note.txt")))

        ' Posts the delLink of the list fetched above, and that folder holds note.txt as its only
        ' file.
        client.PostBack("admin/AccessorieFile/filelist.aspx?serverId=" & id & "&path=docs", Nothing, eventTarget:=Target(list, "delLink"))
        Assert.False(IO.File.Exists(IO.Path.Combine(folder, "note.txt")))
    End Sub

    <Fact>
    Public Sub FileIsRenamedAndANameWithABackslashRefused()
        Dim client = site.AdminClient()
        client.Get("admin/AccessorieServer/addaccessorieserver.aspx")
        client.PostBack("admin/AccessorieServer/addaccessorieserver.aspx", ServerFields("Renamed files", "renamed"), "btnSave")
        Dim id = site.Scalar("SELECT ServerId FROM tordevik_AccessorieServer WHERE ServerName = 'Renamed files'").ToString()
        Dim folder = IO.Path.Combine(site.SiteDir, "renamed", "docs")
        IO.Directory.CreateDirectory(folder)
        IO.File.WriteAllText(IO.Path.Combine(folder, "old.txt"), "text")

        ' txtNewsName carries the name without its extension: old.txt shows as value old, and
        ' posting new yields new.txt.
        Dim dialog = "admin/Dialog/editfilename.aspx?serverId=" & id & "&path=docs%2fold.txt"
        Dim form = client.Get(dialog)
        Assert.Contains(">old.txt</span>", form)
        Assert.Contains("value=""old""", form)
        ' Refused as they are on Windows, the site's own host, though a Linux file name holds them.
        Assert.Equal("{""d"":false}", client.PostJson("admin/service/common.asmx/checkFileName", "{""fileName"":""a|b.txt""}"))
        ' A second file is written so that the name taken collides with an existing taken.txt.
        IO.File.WriteAllText(IO.Path.Combine(folder, "taken.txt"), "taken")
        ' Each refused name is posted on a freshly fetched form. Its message comes back
        ' URL-encoded in the redirect URL, hence UrlDecode, and old.txt must still exist after
        ' each one.
        For Each refused In {"papers\..\..\x", "taken"}
            client.PostBack(dialog, Fields(client.Get(dialog), New Dictionary(Of String, String) From {{"txtNewsName", refused}}), "btnOk")
            Assert.Contains(If(refused = "taken", "该名称已被占用。", "名称中含有非法字符。"), WebUtility.UrlDecode(client.LastUrl))
            Assert.True(IO.File.Exists(IO.Path.Combine(folder, "old.txt")))
        Next
        ' A valid name moves the content to new.txt and leaves no old.txt behind.
        client.PostBack(dialog, Fields(client.Get(dialog), New Dictionary(Of String, String) From {{"txtNewsName", "new"}}), "btnOk")
        Assert.Equal("text", IO.File.ReadAllText(IO.Path.Combine(folder, "new.txt")))
        Assert.False(IO.File.Exists(IO.Path.Combine(folder, "old.txt")))
        Assert.Contains(">new.txt</a>", client.Get("admin/AccessorieFile/filelist.aspx?serverId=" & id & "&path=docs"))
        ' An unknown serverId sends the dialog to the message page instead of showing a form.
        client.Get("admin/Dialog/editfilename.aspx?serverId=999999&path=docs%2fnew.txt")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
    End Sub

    <Fact>
    Public Sub PlaceInAFolderOfItsOwnListsItsFiles()
        ' A folder outside the site, under the temp path with a unique name, replaces the
        ' app-relative physical path, while the place's URL still points to /own/.
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "place-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(IO.Path.Combine(folder, "papers"))
        IO.File.WriteAllText(IO.Path.Combine(folder, "own.txt"), "own")
        Dim client = site.AdminClient()
        client.Get("admin/AccessorieServer/addaccessorieserver.aspx")
        Dim fields = ServerFields("Own folder", "own")
        fields("txtPhysicalPath") = folder
        client.PostBack("admin/AccessorieServer/addaccessorieserver.aspx", fields, "btnSave")
        Dim id = site.Scalar("SELECT ServerId FROM tordevik_AccessorieServer WHERE ServerName = 'Own folder'").ToString()
        ' The [\s\S]* pattern spans line breaks and requires the papers folder to be listed before
        ' own.txt.
        Assert.Matches(">papers</a>[\s\S]*>own.txt</a>", client.Get("admin/AccessorieFile/filelist.aspx?serverId=" & id))
        IO.Directory.Delete(folder, True)
    End Sub

End Class
