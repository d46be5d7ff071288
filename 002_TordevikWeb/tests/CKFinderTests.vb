''' <summary>The file browser's connector (admin/ckfinder/core/connector/aspx/connector.aspx) behind the editors' browse buttons.</summary>
<Collection("site")>
Public Class CKFinderTests

    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    ''' <summary>
    ''' Every command is appended to this query, which fixes the Files type and the root folder.
    ''' </summary>
    Private Const Connector = "admin/ckfinder/core/connector/aspx/connector.aspx?type=Files&currentFolder=/&command="

    <Fact>
    Public Sub AdministratorUploadsAFileAndSeesItListed()
        Dim client = site.AdminClient()
        ' The random part keeps the name fresh, so the first upload gets code 0 rather than a
        ' renamed copy.
        Dim name = "notes" & Guid.NewGuid().ToString("N").Substring(0, 8) & ".txt"
        Dim answer = client.PostBack(Connector & "FileUpload", Nothing, file:=Tuple.Create("NewFile", name, "Chapter one"))
        Assert.Contains("window.parent.OnUploadCompleted(0,'" & name & "')", answer)
        ' The same name again gives code 201 and a renamed file: notesab12cd34.txt would become
        ' notesab12cd34(1).txt.
        Assert.Contains("OnUploadCompleted(201,'" & name.Replace(".txt", "(1).txt") & "')", client.PostBack(Connector & "FileUpload", Nothing, file:=Tuple.Create("NewFile", name, "Chapter two")))
        ' run.aspx is refused with 105 because its extension is not allowed.
        Assert.Contains("OnUploadCompleted(105,", client.PostBack(Connector & "FileUpload", Nothing, file:=Tuple.Create("NewFile", "run.aspx", "<% %>")))

        Dim files = client.Get(Connector & "GetFiles")
        Assert.Contains("<Error number=""0"" /><CurrentFolder path=""/"" url=""/upload/files/""", files)
        ' The date must be twelve digits; the 11-byte file is listed with size 1.
        Assert.Matches("<File name=""" & Regex.Escape(name) & """ date=""\d{12}"" size=""1"" />", files)
        ' The file under upload/files holds the first upload's content, so the second upload went
        ' to the (1) copy.
        Assert.Equal("Chapter one", Encoding.UTF8.GetString(client.GetBytes("upload/files/" & name)))
        ' A currentFolder of /../, which climbs above the root, is answered with error 102.
        Assert.Contains("<Error number=""102"" />", client.Get("admin/ckfinder/core/connector/aspx/connector.aspx?type=Files&currentFolder=/../&command=GetFolders"))
    End Sub

    <Fact>
    Public Sub UploadsTakeTheTypesAndSizesOfTheUploadSettings()
        Dim client = site.AdminClient()
        Const Settings = "admin/Settings/basesetting.aspx"
        ' Allows txt and MD, written with a space and in upper case, with a maximum of 1 KB and
        ' only swf for Flash.
        client.PostBack(Settings, Fields(client.Get(Settings), New Dictionary(Of String, String) From {{"txtAllowFiles", "txt, MD"}, {"txtMaxFileSize", "1"}, {"drpFileSizeType", "KB"}, {"txtAllowFlash", "swf"}, {"txtTransparency", "30"}}), "btnSave")
        Try
            Dim name = "notes" & Guid.NewGuid().ToString("N").Substring(0, 8) & ".md"
            ' The .md upload is accepted, so the setting "txt, MD" matches .md.
            Assert.Contains("OnUploadCompleted(0,'" & name & "')", client.PostBack(Connector & "FileUpload", Nothing, file:=Tuple.Create("NewFile", name, "# Notes")))
            Assert.Contains("OnUploadCompleted(105,", client.PostBack(Connector & "FileUpload", Nothing, file:=Tuple.Create("NewFile", "notes.zip", "PK")))
            ' 1025 bytes is one byte over 1 KB and is refused with 203.
            Assert.Contains("OnUploadCompleted(203,", client.PostBack(Connector & "FileUpload", Nothing, file:=Tuple.Create("NewFile", "long.txt", New String("x"c, 1025))))
            ' The Flash type allows only swf, so .flv gets 105.
            Assert.Contains("OnUploadCompleted(105,", client.PostBack(Connector.Replace("type=Files", "type=Flash") & "FileUpload", Nothing, file:=Tuple.Create("NewFile", "movie.flv", "FLV")))
        Finally
            ' The Finally block restores the settings (empty lists and 1024 KB), so the other
            ' tests' uploads are not held to these limits.
            client.PostBack(Settings, Fields(client.Get(Settings), New Dictionary(Of String, String) From {{"txtAllowFiles", ""}, {"txtMaxFileSize", "1024"}, {"drpFileSizeType", "KB"}, {"txtAllowFlash", ""}}), "btnSave")
        End Try
    End Sub

    <Fact>
    Public Sub VisitorIsRefused()
        ' Without the admin login the connector answers error 500 and lists no folders.
        Dim answer = New SiteClient().Get(Connector & "GetFolders")
        Assert.Contains("<Error number=""500"" />", answer)
        Assert.DoesNotContain("<Folders>", answer)
    End Sub

End Class
