' Edits the upload and watermark settings stored under the "basesetting." prefix through
' SettingsForm. Fields provides the one control list used both for loading on the first request
' and for saving after validation, so each stored key is "basesetting." plus a control's ID. On a
' postback the controls keep what the user posted and are not reloaded.
Namespace Manage.Settings

    ''' <summary>~/admin/Settings/basesetting.aspx: the settings of uploads (folders, sizes, types) and of the pictures' watermark.</summary>
    Public Class basesetting
        Inherits SettingsForm

        Protected WithEvents Div3 As HtmlGenericControl
        Protected WithEvents Div4 As HtmlGenericControl
        ''' <summary>
        ''' A DropDownList is stored as its SelectedValue, so the markup's item values are what ends
        ''' up in the settings.
        ''' </summary>
        Protected WithEvents DropDownListFolderRule As DropDownList
        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer13 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer15 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer16 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer17 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer18 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer9 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents btnSave As Tordevik.Control.Button
        ''' <summary>
        ''' A CheckBox is stored as "True" or "False".
        ''' </summary>
        Protected WithEvents chkAutoRename As CheckBox
        Protected WithEvents chkIsAutoUploadImage As CheckBox
        Protected WithEvents drpFileSizeType As DropDownList
        Protected WithEvents drpFlashSizeType As DropDownList
        Protected WithEvents drpPictureSizeType As DropDownList
        Protected WithEvents drpWaterMarkType As DropDownList
        ''' <summary>
        ''' A RadioButtonList is a ListControl, so the position is stored as its SelectedValue, not
        ''' its index.
        ''' </summary>
        Protected WithEvents rdbPosition As RadioButtonList
        Protected WithEvents sumSiteSetting As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtAllowFiles As Tordevik.Control.TextBox
        Protected WithEvents txtAllowFlash As Tordevik.Control.TextBox
        Protected WithEvents txtFlashSize As Tordevik.Control.TextBox
        Protected WithEvents txtFlashSizeTip As HtmlGenericControl
        Protected WithEvents txtFontName As Tordevik.Control.TextBox
        Protected WithEvents txtFontNameTip As HtmlGenericControl
        Protected WithEvents txtFontSize As Tordevik.Control.TextBox
        Protected WithEvents txtFontSizeTip As HtmlGenericControl
        Protected WithEvents txtMaxFileSize As Tordevik.Control.TextBox
        Protected WithEvents txtMaxFileSizeTip As HtmlGenericControl
        Protected WithEvents txtMaxPictureSize As Tordevik.Control.TextBox
        Protected WithEvents txtMaxPictureSizeTip As HtmlGenericControl
        Protected WithEvents txtPictureUrl As Tordevik.Control.TextBox
        Protected WithEvents txtPictureUrlTip As HtmlGenericControl
        Protected WithEvents txtTransparency As Tordevik.Control.TextBox
        Protected WithEvents txtTransparencyTip As HtmlGenericControl

        ''' <summary>
        ''' The storage keys come from the IDs, not from the order of this list. A control must be
        ''' listed here to be loaded and saved. Renaming a control's ID changes its key, so its
        ''' earlier value is no longer found.
        ''' </summary>
        Private Function Fields() As WebControl()
            Return {DropDownListFolderRule, chkAutoRename, chkIsAutoUploadImage, txtMaxPictureSize, drpPictureSizeType, txtFlashSize, drpFlashSizeType, txtAllowFlash,
                    txtMaxFileSize, drpFileSizeType, txtAllowFiles, drpWaterMarkType, txtTransparency, rdbPosition, txtFontName, txtFontSize, txtPictureUrl}
        End Function

        Private Sub basesetting_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' Loading happens only on the first request. Reloading on a postback would overwrite
            ' the user's input before btnSave_Click reads it.
            If Not IsPostBack Then LoadSettings("basesetting", Fields())
        End Sub

        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' An invalid page saves nothing, and the validators' messages stay on the form.
            If Not Page.IsValid Then Return
            SaveSettings("basesetting", Fields())
            ' Runs only after SaveSettings has returned, and names this page as the place to go
            ' next.
            ShowMessage("上传附件/图片参数设置", "设置已保存。", "basesetting.aspx")
        End Sub

    End Class

End Namespace
