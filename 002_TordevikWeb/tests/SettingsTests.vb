''' <summary>The Settings pages: uploads, mail, registration and the score types with the total-score formula, saved and shown again.</summary>
<Collection("site")>
Public Class SettingsTests

    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    Private Function Setting(key As String) As Object
        Return site.Scalar("SELECT SettingValue FROM tordevik_Settings WHERE SettingKey = @p0", key)
    End Function

    <Fact>
    Public Sub UploadSettingsAreSavedAndATransparencyOutOfRangeRefused()
        Dim client = site.AdminClient()
        Const Path = "admin/Settings/basesetting.aspx"
        Dim form = client.Get(Path)
        client.PostBack(Path, Fields(form, New Dictionary(Of String, String) From {{"txtMaxPictureSize", "4096"}, {"txtTransparency", "150"}, {"txtAllowFlash", "swf"}, {"txtAllowFiles", "doc,txt"}}), "btnSave")
        Assert.EndsWith("/" & Path, client.LastUrl)
        Assert.Null(Setting("basesetting.txtMaxPictureSize"))
        client.PostBack(Path, Fields(form, New Dictionary(Of String, String) From {{"txtMaxPictureSize", "2048"}, {"txtTransparency", "30"}, {"txtAllowFlash", "swf"}, {"txtAllowFiles", "doc,txt"}, {"chkAutoRename", Nothing}, {"drpPictureSizeType", "MB"}}), "btnSave")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Assert.Equal("2048", Setting("basesetting.txtMaxPictureSize"))
        Assert.Equal("False", Setting("basesetting.chkAutoRename"))
        form = client.Get(Path)
        Assert.Matches("value=""2048""", form)
        Assert.Matches("selected=""selected""[^>]*value=""MB""|value=""MB""[^>]*selected=""selected""", form)
    End Sub

    <Fact>
    Public Sub MailSettingsAreSaved()
        Dim client = site.AdminClient()
        Const Path = "admin/Settings/mailsettings.aspx"
        Dim form = client.Get(Path)
        client.PostBack(Path, Fields(form, New Dictionary(Of String, String) From {{"txtSmtp", "127.0.0.1"}, {"txtPort", "2525"}, {"txtFrom", "site@example.com"}}), "btnSave")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Assert.Equal("127.0.0.1", Setting("mailsettings.txtSmtp"))
        Assert.Contains("value=""2525""", client.Get(Path))
    End Sub

    <Fact>
    Public Sub RegistrationSettingsAreSaved()
        Dim client = site.AdminClient()
        Const Path = "admin/Settings/registersetting.aspx"
        Dim form = client.Get(Path)
        client.PostBack(Path, Fields(form, New Dictionary(Of String, String) From {{"chkRequireCodeWhenLogin", "on"}, {"CheckBoxListAllowFields$7", "QQ"}, {"txtPasswordLenth", "8"}, {"txtPort", "0"}, {"txtFailedCountMinutes", "30"}, {"txtMaxFailedPasswordCount", "5"}, {"txtMaxAsking", "3"}}), "btnSave")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Assert.Equal("True", Setting("registersetting.chkRequireCodeWhenLogin"))
        Assert.Equal("QQ", Setting("registersetting.CheckBoxListAllowFields"))
        Assert.Equal("8", Setting("registersetting.txtPasswordLenth"))
    End Sub

    <Fact>
    Public Sub ScoreTypeIsSavedAndListedAndAFormulaOfOtherSignsRefused()
        Dim client = site.AdminClient()
        Const EditPath = "admin/Settings/updatescoresetting.aspx?score=2"
        Dim form = client.Get(EditPath)
        Assert.Contains("ExtScore2", form)
        client.PostBack(EditPath, Fields(form, New Dictionary(Of String, String) From {{"txtName", "金币"}, {"txtUnit", "枚"}, {"txtStart", "20"}}), "btnSave")
        Assert.EndsWith("/admin/Settings/scoressetting.aspx", client.LastUrl)
        Assert.Equal("金币", Setting("score2.txtName"))

        Const Path = "admin/Settings/scoressetting.aspx"
        form = client.Get(Path)
        Assert.Contains("金币", form)
        client.PostBack(Path, Fields(form, New Dictionary(Of String, String) From {{"txtFormula", "{@ExtScore1};DELETE FROM tordevik_Users"}}), "btnSave")
        Assert.Contains("公式不正确", client.Get(client.LastUrl))
        Assert.Null(Setting("scoressetting.txtFormula"))
        form = client.Get(Path)
        client.PostBack(Path, Fields(form, New Dictionary(Of String, String) From {{"txtFormula", "({@ExtScore1}+{@ExtScore2})*2"}}), "btnSave")
        Assert.Equal("({@ExtScore1}+{@ExtScore2})*2", Setting("scoressetting.txtFormula"))
    End Sub

End Class
