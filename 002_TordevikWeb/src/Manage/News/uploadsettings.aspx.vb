' Shows and saves the thumbnail size and the watermark switch for uploaded article pictures. On
' the first request the load handler fills the form from the stored settings. Saving needs the
' page's validators to pass and refuses a width and height that are both zero. It then stores the
' settings and shows a message that leads back to this page.
Namespace Manage.News

    ''' <summary>~/admin/News/uploadsettings.aspx: the size of the thumbnails made of the articles' pictures and the watermark.</summary>
    Public Class uploadsettings
        Inherits Base

        Protected WithEvents RadioButtonListEnableWaterMark As RadioButtonList
        Protected WithEvents TextBoxThumbnailHeight As TextBox
        Protected WithEvents TextBoxThumbnailHeightTip As HtmlGenericControl
        Protected WithEvents TextBoxThumbnailWidth As TextBox
        Protected WithEvents TextBoxThumbnailWidthTip As HtmlGenericControl
        Protected WithEvents ValidatorContainer2 As Global.Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer3 As Global.Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnReturn As Global.Tordevik.Control.Button
        Protected WithEvents btnSave As Global.Tordevik.Control.Button
        Protected WithEvents sumMenu As Global.Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents sumSiteSetting As Global.Tordevik.Control.Validator.ValidatorSummary

        Private Sub uploadsettings_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' Loading only on the first request keeps the values posted on Save from being
            ' overwritten by the stored ones.
            If IsPostBack Then Return
            Dim settings As DataRow = New Tordevik.DAL.NewsBll().GetUploadSettings()
            TextBoxThumbnailWidth.Text = settings("ThumbnailWidth").ToString()
            TextBoxThumbnailHeight.Text = settings("ThumbnailHeight").ToString()
            ' The stored flag becomes "1" or "0", which are the radio list's values.
            RadioButtonListEnableWaterMark.SelectedValue = If(CBool(settings("EnableWaterMark")), "1", "0")
        End Sub

        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            ' Val reads leading digits, so "120px" gives 120 and a blank box gives 0.
            Dim width As Integer = Val(TextBoxThumbnailWidth.Text)
            Dim height As Integer = Val(TextBoxThumbnailHeight.Text)
            ' Only both being zero is refused. Width 200 with height 0 is saved, with one side
            ' left at 0.
            If width = 0 AndAlso height = 0 Then
                ValidatorContainer2.IsValid = False
                ' The message is shown through ValidatorContainer2, which is marked invalid, and
                ' nothing is saved.
                ValidatorContainer2.ErrorMessage = "宽和高不能同时为0。"
                Return
            End If
            ' The watermark is stored as True only when "1" is selected.
            Call New Tordevik.DAL.NewsBll().SaveUploadSettings(width, height, RadioButtonListEnableWaterMark.SelectedValue = "1")
            ShowMessage("缩略图/水印设置", "设置已保存。", "uploadsettings.aspx")
        End Sub

        Protected Sub btnReturn_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Leaves without saving and goes back to the article list.
            Response.Redirect("newslist.aspx")
        End Sub

    End Class

End Namespace
