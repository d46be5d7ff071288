' Stands in for the CKFinder file browser's ASP.NET connector (CKFinder.dll, outside code that no package registry
' serves): CKFinder.Connector.Connector, the page behind ~/admin/ckfinder/core/connector/aspx/connector.aspx, and
' CKFinder.Settings.ConfigFile, the base of the site's ~/admin/ckfinder/config.ascx. Only the members that those two
' callers use, written from them. It answers, in the connector's protocol, the commands that the file browser sends:
' GetFolders and GetFiles (XML: the sub-folders, or the files, of a folder of a resource type) and FileUpload (the
' file posted as NewFile, of an allowed extension and size, saved in that folder; the answer is a script calling
' window.parent.OnUploadCompleted).
' Any other command gets error 10; a session that config.ascx's CheckAuthentication refuses gets error 500.

Namespace CKFinder.Settings

    ''' <summary>The connector's settings, set by the site's config.ascx in <see cref="SetConfig"/>.</summary>
    Public MustInherit Class ConfigFile
        Inherits UserControl

        ''' <summary>The url of the folder holding the resource types' folders.</summary>
        Public Property BaseUrl As String

        Public ReadOnly Property ResourceType As New List(Of ResourceType)

        ''' <summary>Whether the session may use the file browser.</summary>
        Public MustOverride Function CheckAuthentication() As Boolean

        Public MustOverride Sub SetConfig()

    End Class

    ''' <summary>A kind of file the browser shows, kept in its own folder under the base folder.</summary>
    Public Class ResourceType
        Public Property Name As String
        Public Property Folder As String
        Public Property AllowedExtensions As String()
        ''' <summary>The largest file that an upload takes, in bytes (0: any size).</summary>
        Public Property MaxSize As Long
    End Class

End Namespace

Namespace CKFinder.Connector

    Public Class Connector
        Inherits Page

        ''' <summary>The site's config.ascx, put in by the page.</summary>
        Protected ConfigFile As Settings.ConfigFile

        Private resourceType As Settings.ResourceType
        Private currentFolder, folderPath As String

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            ConfigFile.SetConfig()
            Dim command As String = Request.QueryString("command")
            Dim errorNumber As Integer = Target()
            If command = "FileUpload" Then
                Dim name As String = ""
                If errorNumber = 0 Then errorNumber = Upload(name)
                Response.ContentType = "text/html"
                writer.Write("<script type=""text/javascript"">window.parent.OnUploadCompleted(" & errorNumber & ",'" & HttpUtility.JavaScriptStringEncode(name) & "');</script>")
                Return
            End If
            Dim xml As New Text.StringBuilder("<?xml version=""1.0"" encoding=""utf-8""?><Connector")
            If resourceType IsNot Nothing Then xml.Append(" resourceType=""" & Escape(resourceType.Name) & """")
            If errorNumber = 0 AndAlso command <> "GetFolders" AndAlso command <> "GetFiles" Then errorNumber = 10
            xml.Append("><Error number=""" & errorNumber & """ />")
            If errorNumber = 0 Then
                xml.Append("<CurrentFolder path=""" & Escape(currentFolder) & """ url=""" & Escape(ConfigFile.BaseUrl & resourceType.Folder & currentFolder) & """ acl=""255"" />")
                If command = "GetFolders" Then
                    xml.Append("<Folders>")
                    For Each folder As String In Directory.GetDirectories(folderPath).OrderBy(Function(f) f)
                        xml.Append("<Folder name=""" & Escape(Path.GetFileName(folder)) & """ hasChildren=""" & (Directory.GetDirectories(folder).Length > 0).ToString().ToLowerInvariant() & """ acl=""255"" />")
                    Next
                    xml.Append("</Folders>")
                Else
                    xml.Append("<Files>")
                    For Each file As FileInfo In New DirectoryInfo(folderPath).GetFiles().OrderBy(Function(f) f.Name)
                        xml.Append("<File name=""" & Escape(file.Name) & """ date=""" & file.LastWriteTime.ToString("yyyyMMddHHmm") & """ size=""" & Math.Ceiling(file.Length / 1024) & """ />")
                    Next
                    xml.Append("</Files>")
                End If
            End If
            Response.ContentType = "text/xml"
            writer.Write(xml.Append("</Connector>").ToString())
        End Sub

        Private Shared Function Escape(ByVal text As String) As String
            Return Security.SecurityElement.Escape(text)
        End Function

        ''' <summary>Finds the resource type (query string type) and the folder (currentFolder, "/" and names ending in
        ''' "/") that the request names; returns the error number (0: none).</summary>
        Private Function Target() As Integer
            If Not ConfigFile.CheckAuthentication() Then Return 500
            resourceType = ConfigFile.ResourceType.FirstOrDefault(Function(t) t.Name = Request.QueryString("type"))
            If resourceType Is Nothing Then Return 12
            currentFolder = If(Request.QueryString("currentFolder"), "/")
            If Not currentFolder.StartsWith("/") OrElse Not currentFolder.EndsWith("/") OrElse currentFolder.Contains("\") OrElse
                currentFolder.Split("/"c).Any(Function(name) name = "." OrElse name = "..") Then Return 102
            Dim typePath As String = Path.Combine(Server.MapPath(ConfigFile.BaseUrl), resourceType.Folder)
            Directory.CreateDirectory(typePath)
            folderPath = Path.Combine(typePath, currentFolder.Trim("/"c))
            Return If(Directory.Exists(folderPath), 0, 116)
        End Function

        ''' <summary>Saves the posted file NewFile in the folder (as "name(1).ext" and so on when the name is taken, error 201);
        ''' returns the error number, with the name saved in <paramref name="name"/>.</summary>
        Private Function Upload(ByRef name As String) As Integer
            Dim file As HttpPostedFile = Request.Files("NewFile")
            If file Is Nothing OrElse file.ContentLength = 0 Then Return 202
            name = file.FileName.Substring(file.FileName.LastIndexOfAny({"/"c, "\"c}) + 1)
            Dim extension As String = Path.GetExtension(name).TrimStart("."c).ToLowerInvariant()
            If name.StartsWith(".") OrElse name.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 Then Return 102
            If Not resourceType.AllowedExtensions.Contains(extension) Then Return 105
            If resourceType.MaxSize > 0 AndAlso file.ContentLength > resourceType.MaxSize Then Return 203
            Dim errorNumber As Integer = 0
            Dim baseName As String = Path.GetFileNameWithoutExtension(name)
            Dim number As Integer = 0
            While IO.File.Exists(Path.Combine(folderPath, name))
                number += 1
                name = baseName & "(" & number & ")." & extension
                errorNumber = 201
            End While
            file.SaveAs(Path.Combine(folderPath, name))
            Return errorNumber
        End Function

    End Class

End Namespace
