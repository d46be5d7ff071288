Namespace Manage.AccessorieFile

    ''' <summary>Base of the attachment file pages: the place (query string serverId) and a path in its folder (query string path).</summary>
    Public Class FilePage
        Inherits Base

        Protected serverId As Integer

        ''' <summary>The place's folder, with a trailing separator; Nothing when there is no such place.</summary>
        Protected Root As String

        ''' <summary>The path asked for, relative to the place's folder, "" for the folder itself.</summary>
        Protected RelativePath As String = ""

        Private Sub FilePage_Init(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Init
            serverId = CInt(Val(Request.QueryString("serverId")))
            Dim place As DataRow = New Tordevik.DAL.AccessorieServerBll().GetServer(serverId)
            If place Is Nothing Then Return
            Dim folder As String = CStr(place("PhysicalPath"))
            Root = IO.Path.GetFullPath(If(folder.StartsWith("~"), Server.MapPath(folder), folder)).TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
            Dim path As String = IO.Path.GetFullPath(IO.Path.Combine(Root, If(Request.QueryString("path"), "").TrimStart("/"c, "\"c)))
            RelativePath = If(path.StartsWith(Root), path.Substring(Root.Length).Replace("\", "/"), "")
        End Sub

        ''' <summary>The full path of <paramref name="relative"/> in the place's folder.</summary>
        Protected Function FullPath(ByVal relative As String) As String
            Return IO.Path.Combine(Root, relative)
        End Function

        ''' <summary>The folder that holds the path asked for, relative to the place's folder.</summary>
        Protected Function FolderPath() As String
            Return If(RelativePath.Contains("/"), RelativePath.Substring(0, RelativePath.LastIndexOf("/"c)), "")
        End Function

    End Class

End Namespace
