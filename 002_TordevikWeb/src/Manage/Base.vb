''' <summary>
''' Base of the pages. The compiled pages read their static markup from a string resource
''' that this source does not hold, so the two members that read it are shadowed: the pages
''' show their controls without that markup.
''' </summary>
Public Class PageBase
    Inherits System.Web.UI.Page

    Protected Shadows Function ReadStringResource() As Object
        Return Nothing
    End Function

    Protected Shadows Function CreateResourceBasedLiteralControl(ByVal offset As Integer, ByVal size As Integer, ByVal fAsciiOnly As Boolean) As LiteralControl
        Return New LiteralControl()
    End Function

End Class

Namespace Manage

    ''' <summary>Base of the admin pages.</summary>
    Public Class Base
        Inherits PageBase

        ''' <summary>The pages' markup sets AutoEventWireup="false": their handlers are wired with Handles only.</summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>The user signed in for this session.</summary>
        Protected Property CurrentUser As Tordevik.MembershipModule.Entity.UserInfo

        ''' <summary>The page whose right opens this one (its path under ~/admin/): the page itself, or, for a dialog, the page it serves.</summary>
        Protected Overridable ReadOnly Property RightPage As String
            Get
                Return AppRelativeVirtualPath.Replace("~/admin/", "")
            End Get
        End Property

        ''' <summary>
        ''' Sends a visitor who has not signed in to the sign-in page, and a user whose roles do not hold
        ''' the page's right (its row in the admin menu) to the message page.
        ''' </summary>
        Protected Overrides Sub OnInit(ByVal e As EventArgs)
            If Not TypeOf Me Is login AndAlso Not TypeOf Me Is Dialog.message Then
                CurrentUser = New Tordevik.MembershipModule.BLL.Users().GetCurrentUser()
                If CurrentUser Is Nothing Then
                    Response.Redirect("~/admin/login.aspx")
                ElseIf Not New Tordevik.MembershipModule.BLL.Modules().HasRight(CurrentUser.UserId, RightPage) Then
                    ShowMessage("没有权限", "您所在的用户组没有打开此页的权限。", "~/admin/desktop.aspx")
                End If
            End If
            MyBase.OnInit(e)
        End Sub

        ''' <summary>Shows the outcome of the page's work on ~/admin/Dialog/message.aspx, with a link back to
        ''' <paramref name="backUrl"/> (relative to this page).</summary>
        Protected Sub ShowMessage(ByVal title As String, ByVal message As String, ByVal backUrl As String)
            Response.Redirect("~/admin/Dialog/message.aspx?title=" & Server.UrlEncode(title) & "&message=" & Server.UrlEncode(message) & "&url=" & Server.UrlEncode(ResolveUrl(backUrl)))
        End Sub

        ''' <summary>The data keys of the grid's rows whose CheckBox1 is checked.</summary>
        Protected Function CheckedKeys(ByVal grid As GridView) As List(Of Object)
            Return (From row As GridViewRow In grid.Rows Where CType(row.FindControl("CheckBox1"), CheckBox).Checked Select grid.DataKeys(row.RowIndex).Value).ToList()
        End Function

        ''' <summary>The whole number that the query string holds under <paramref name="name"/>, else <paramref name="defaultValue"/>.</summary>
        Protected Function GetInt(ByVal name As String, ByVal defaultValue As Integer) As Integer
            Dim value As Integer
            Return If(Integer.TryParse(Request.QueryString(name), value), value, defaultValue)
        End Function

        ''' <summary><paramref name="folder"/> and under it the folder of basesetting's folder rule (DropDownListFolderRule; none when unset) for today:
        ''' {@year} four digits, {@month} and {@day} without a leading zero, {@month2} and {@day2} with two digits.</summary>
        Private Shared Function RuleFolder(ByVal folder As String) As String
            Dim rule As String = New Tordevik.Config.Settings().GetValue("basesetting.DropDownListFolderRule", "")
            If rule = "" Then Return folder
            Return folder & rule.Replace("{@year}", Date.Today.ToString("yyyy")).Replace("{@month}", CStr(Date.Today.Month)).Replace("{@day}", CStr(Date.Today.Day)) _
                .Replace("{@month2}", Date.Today.ToString("MM")).Replace("{@day2}", Date.Today.ToString("dd")) & "/"
        End Function

        ''' <summary>Saves the file posted in <paramref name="upload"/> under a new name in <paramref name="folder"/> (in its rule's folder, see <see cref="RuleFolder"/>); returns its url.</summary>
        Protected Function SaveUpload(ByVal upload As FileUpload, ByVal folder As String) As String
            folder = RuleFolder(folder)
            IO.Directory.CreateDirectory(Server.MapPath(folder))
            Dim name As String = DateTime.Now.ToString("yyyyMMddHHmmssfff") & Guid.NewGuid().ToString("N").Substring(0, 6) & IO.Path.GetExtension(upload.FileName).ToLowerInvariant()
            upload.SaveAs(IO.Path.Combine(Server.MapPath(folder), name))
            Return ResolveUrl(folder & name)
        End Function

        ''' <summary>Whether each file posted in <paramref name="uploads"/> (one not posted passes) is a picture of a type that the file browser
        ''' takes (<see cref="ckfinder.config.ImageTypes"/>); if not, says so under <paramref name="title"/> with a link back to <paramref name="backUrl"/>.</summary>
        Protected Function ArePictures(ByVal title As String, ByVal backUrl As String, ByVal ParamArray uploads As FileUpload()) As Boolean
            If uploads.All(Function(upload) Not upload.HasFile OrElse ckfinder.config.ImageTypes.Contains(IO.Path.GetExtension(upload.FileName).TrimStart("."c).ToLowerInvariant())) Then Return True
            ShowMessage(title, "图片只能是 " & String.Join(", ", ckfinder.config.ImageTypes) & " 文件。", backUrl)
            Return False
        End Function

        ''' <summary>Saves the image posted in <paramref name="upload"/> shrunk to fit <paramref name="width"/> x <paramref name="height"/> (0: by the other side)
        ''' in <paramref name="folder"/> (in its rule's folder), with the watermark of admin/Settings/basesetting.aspx when <paramref name="watermark"/>; returns its url.</summary>
        Protected Function SaveThumbnail(ByVal upload As FileUpload, ByVal folder As String, ByVal width As Integer, ByVal height As Integer, Optional ByVal watermark As Boolean = False) As String
            folder = RuleFolder(folder)
            IO.Directory.CreateDirectory(Server.MapPath(folder))
            Dim name As String = DateTime.Now.ToString("yyyyMMddHHmmssfff") & Guid.NewGuid().ToString("N").Substring(0, 6) & "_s.jpg"
            Using image As Drawing.Image = Drawing.Image.FromStream(New IO.MemoryStream(upload.FileBytes))
                If width = 0 Then width = Math.Max(1, image.Width * height \ image.Height)
                If height = 0 Then height = Math.Max(1, image.Height * width \ image.Width)
                Using thumbnail As New Drawing.Bitmap(image, width, height)
                    If watermark Then DrawWatermark(thumbnail)
                    thumbnail.Save(IO.Path.Combine(Server.MapPath(folder), name), Drawing.Imaging.ImageFormat.Jpeg)
                End Using
            End Using
            Return ResolveUrl(folder & name)
        End Function

        ''' <summary>Draws basesetting's watermark on the picture: its picture (type 图片, when the file is there), at its position
        ''' (1 to 9: the corners, sides and middle, row by row) and transparency (0 to 100).</summary>
        Private Sub DrawWatermark(ByVal picture As Drawing.Bitmap)
            Dim settings As New Tordevik.Config.Settings()
            Dim markFile As String = settings.GetValue("basesetting.txtPictureUrl", "")
            If settings.GetValue("basesetting.drpWaterMarkType", "") <> "图片" OrElse markFile = "" OrElse Not IO.File.Exists(Server.MapPath(markFile)) Then Return
            Dim position As Integer = Math.Max(1, Math.Min(9, CInt(Val(settings.GetValue("basesetting.rdbPosition", "")))))
            Dim alpha As Single = Math.Max(0, Math.Min(100, 100 - CSng(Val(settings.GetValue("basesetting.txtTransparency", ""))))) / 100
            Using g As Drawing.Graphics = Drawing.Graphics.FromImage(picture), mark As Drawing.Image = Drawing.Image.FromFile(Server.MapPath(markFile)), attributes As New Drawing.Imaging.ImageAttributes()
                attributes.SetColorMatrix(New Drawing.Imaging.ColorMatrix With {.Matrix33 = alpha})
                g.DrawImage(mark, New Drawing.Rectangle((picture.Width - mark.Width) * ((position - 1) Mod 3) \ 2, (picture.Height - mark.Height) * ((position - 1) \ 3) \ 2, mark.Width, mark.Height),
                    0, 0, mark.Width, mark.Height, Drawing.GraphicsUnit.Pixel, attributes)
            End Using
        End Sub

    End Class

    ''' <summary>Base of the admin master pages; see <see cref="PageBase"/> for the string resource.</summary>
    Public Class MasterBase
        Inherits System.Web.UI.MasterPage

        Protected Shadows Function ReadStringResource() As Object
            Return Nothing
        End Function

        Protected Shadows Function CreateResourceBasedLiteralControl(ByVal offset As Integer, ByVal size As Integer, ByVal fAsciiOnly As Boolean) As LiteralControl
            Return New LiteralControl()
        End Function

        ''' <summary>The master page of this one, kept app-relative: Mono resolves a relative path from the
        ''' requested page's folder rather than from this master page's.</summary>
        Public Shadows Property MasterPageFile As String
            Get
                Return MyBase.MasterPageFile
            End Get
            Set(ByVal value As String)
                MyBase.MasterPageFile = VirtualPathUtility.Combine(AppRelativeTemplateSourceDirectory, value)
            End Set
        End Property

    End Class

    ''' <summary>Base of the admin user controls; see <see cref="PageBase"/> for the string resource.</summary>
    Public Class UserControlBase
        Inherits System.Web.UI.UserControl

        Protected Shadows Function ReadStringResource() As Object
            Return Nothing
        End Function

        Protected Shadows Function CreateResourceBasedLiteralControl(ByVal offset As Integer, ByVal size As Integer, ByVal fAsciiOnly As Boolean) As LiteralControl
            Return New LiteralControl()
        End Function

    End Class

End Namespace
