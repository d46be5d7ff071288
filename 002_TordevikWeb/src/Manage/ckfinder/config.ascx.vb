Namespace Manage.ckfinder

    ''' <summary>~/admin/ckfinder/config.ascx: the file browser's settings: the files, images and flash movies kept under
    ''' ~/upload/, open to a signed-in administrator only.</summary>
    Public Class config
        Inherits Global.CKFinder.Settings.ConfigFile

        ''' <summary>The pictures' types (extensions, lower case), which the Images resource type takes.</summary>
        Public Shared ReadOnly ImageTypes As String() = {"bmp", "gif", "jpg", "jpeg", "png"}

        Public Overrides Function CheckAuthentication() As Boolean
            Dim user As Tordevik.MembershipModule.Entity.UserInfo = New Tordevik.MembershipModule.BLL.Users().GetCurrentUser()
            Return user IsNot Nothing AndAlso New Tordevik.MembershipModule.BLL.Roles().GetRoleIdsForUser(user.UserId).Contains(Tordevik.MembershipModule.BLL.Modules.AdministratorsRoleId)
        End Function

        ''' <summary>The types and sizes that admin/Settings/basesetting.aspx saves for uploads (the pictures' types are
        ''' fixed); a field saved empty or never saved takes the form's size (1024 KB) or the types listed here.</summary>
        Public Overrides Sub SetConfig()
            Dim setting = Function(id As String, unset As String) As String
                              Dim value As String = New Tordevik.Config.Settings().GetValue("basesetting." & id, "")
                              Return If(value.Trim() <> "", value, unset)
                          End Function
            Dim types = Function(id As String, unset As String) setting(id, unset).ToLowerInvariant().Split(","c).Select(Function(type) type.Trim()).ToArray()
            Dim size = Function(id As String, unitId As String) CLng(Val(setting(id, "1024"))) * If(setting(unitId, "KB") = "MB", 1048576, 1024)
            BaseUrl = ResolveUrl("~/upload/")
            ResourceType.Add(New Global.CKFinder.Settings.ResourceType With {.Name = "Files", .Folder = "files", .MaxSize = size("txtMaxFileSize", "drpFileSizeType"),
                .AllowedExtensions = types("txtAllowFiles", "7z,csv,doc,docx,gz,pdf,ppt,pptx,rar,rtf,txt,xls,xlsx,zip,bmp,gif,jpg,jpeg,png,swf,flv,mp3")})
            ResourceType.Add(New Global.CKFinder.Settings.ResourceType With {.Name = "Images", .Folder = "images", .AllowedExtensions = ImageTypes,
                .MaxSize = size("txtMaxPictureSize", "drpPictureSizeType")})
            ResourceType.Add(New Global.CKFinder.Settings.ResourceType With {.Name = "Flash", .Folder = "flash", .AllowedExtensions = types("txtAllowFlash", "swf,flv"),
                .MaxSize = size("txtFlashSize", "drpFlashSizeType")})
        End Sub

    End Class

End Namespace
