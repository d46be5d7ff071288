Namespace Manage.ckfinder

    ''' <summary>~/admin/ckfinder/config.ascx: the file browser's settings: the files, images and flash movies kept under
    ''' ~/upload/, open to a signed-in administrator only.</summary>
    Public Class config
        Inherits Global.CKFinder.Settings.ConfigFile

        Private Const AdministratorsRoleId As Integer = 1

        Public Overrides Function CheckAuthentication() As Boolean
            Dim user As Tordevik.MembershipModule.Entity.UserInfo = New Tordevik.MembershipModule.BLL.Users().GetCurrentUser()
            Return user IsNot Nothing AndAlso New Tordevik.MembershipModule.BLL.Roles().GetRoleIdsForUser(user.UserId).Contains(AdministratorsRoleId)
        End Function

        Public Overrides Sub SetConfig()
            BaseUrl = ResolveUrl("~/upload/")
            ResourceType.Add(New Global.CKFinder.Settings.ResourceType With {.Name = "Files", .Folder = "files",
                .AllowedExtensions = {"7z", "csv", "doc", "docx", "gz", "pdf", "ppt", "pptx", "rar", "rtf", "txt", "xls", "xlsx", "zip", "bmp", "gif", "jpg", "jpeg", "png", "swf", "flv", "mp3"}})
            ResourceType.Add(New Global.CKFinder.Settings.ResourceType With {.Name = "Images", .Folder = "images", .AllowedExtensions = {"bmp", "gif", "jpg", "jpeg", "png"}})
            ResourceType.Add(New Global.CKFinder.Settings.ResourceType With {.Name = "Flash", .Folder = "flash", .AllowedExtensions = {"swf", "flv"}})
        End Sub

    End Class

End Namespace
