' Edits the single settings row, id 1, which bookadd reads for its upload limits and thumbnail
' size. Page_Load fills the boxes on the first request. btnSave checks the size pair, saves all
' four values and reports through ShowMessage, which leads back to this page.
Namespace Manage.ebook

    ''' <summary>~/admin/ebook/setting.aspx: the e-book settings: the book files' allowed extensions ("|" between them) and
    ''' largest size in KB, and the size of the thumbnails made from the books' images (0: by the other side).</summary>
    Public Class setting
        Inherits Base

        Protected WithEvents TextBoxThumbnailHeight, TextBoxThumbnailWidth As TextBox
        Protected WithEvents TextBoxThumbnailHeightTip, TextBoxThumbnailWidthTip, txtMaxFileSizeTip As HtmlGenericControl
        Protected WithEvents ValidatorContainer13, ValidatorContainer2, ValidatorContainer3 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnReturn, btnSave As Tordevik.Control.Button
        Protected WithEvents sumMenu, sumSiteSetting As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtAllowFiles, txtMaxFileSize As Tordevik.Control.TextBox

        Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim settings As DataRow = Tordevik.DAL.EbookBll.Settings.GetItem(1)
            txtAllowFiles.Text = settings("AllowFiles").ToString()
            txtMaxFileSize.Text = settings("MaxFileSize").ToString()
            TextBoxThumbnailWidth.Text = settings("ThumbnailWidth").ToString()
            TextBoxThumbnailHeight.Text = settings("ThumbnailHeight").ToString()
        End Sub

        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            ' Val reads leading digits and gives 0 for empty text: "120px" is 120, and "" is 0.
            Dim width As Integer = CInt(Val(TextBoxThumbnailWidth.Text)), height As Integer = CInt(Val(TextBoxThumbnailHeight.Text))
            ' One side may be 0, meaning it follows the other, but not both, since then neither
            ' side gives a size.
            If width = 0 AndAlso height = 0 Then
                ShowMessage("电子书配置", "宽和高不能同时为0。", "setting.aspx")
                Return
            End If
            Tordevik.DAL.EbookBll.Settings.Save(1, New Dictionary(Of String, Object) From {
                {"AllowFiles", txtAllowFiles.Text}, {"MaxFileSize", CInt(txtMaxFileSize.Text)}, {"ThumbnailWidth", width}, {"ThumbnailHeight", height}})
            ShowMessage("电子书配置", "电子书配置已保存。", "setting.aspx")
        End Sub

        Protected Sub btnReturn_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("booklist.aspx")
        End Sub

    End Class

End Namespace
