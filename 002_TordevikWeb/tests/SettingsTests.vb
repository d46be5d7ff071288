''' <summary>The Settings pages: uploads, mail (web.config's), registration and the score types with the total-score formula, saved and shown again.</summary>
<Collection("site")>
Public Class SettingsTests

    ''' <summary>
    ''' The installed site shared by every test in the "site" collection; each test reads or changes
    ''' the database through it to check what a page stored.
    ''' </summary>
    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    ''' <summary>
    ''' Reads one stored setting as the database gives it back. The refused-formula check expects
    ''' Nothing for a key that was never saved.
    ''' </summary>
    Private Function Setting(key As String) As Object
        Return site.Scalar("SELECT SettingValue FROM tordevik_Settings WHERE SettingKey = @p0", key)
    End Function

    <Fact>
    Public Sub UploadSettingsAreSavedAndATransparencyOutOfRangeRefused()
        Dim client = site.AdminClient()
        Const Path = "admin/Settings/basesetting.aspx"
        Dim form = client.Get(Path)
        ' The size stored before any post is kept so the refused save can be shown to have left it
        ' unchanged.
        Dim saved = Setting("basesetting.txtMaxPictureSize")
        ' A transparency of 150 must be refused. The post has to end on the same page with the
        ' stored size unchanged.
        client.PostBack(Path, Fields(form, New Dictionary(Of String, String) From {{"txtMaxPictureSize", "4096"}, {"txtTransparency", "150"}, {"txtAllowFlash", "swf"}, {"txtAllowFiles", "doc,txt"}}), "btnSave")
        Assert.EndsWith("/" & Path, client.LastUrl)
        Assert.Equal(saved, Setting("basesetting.txtMaxPictureSize"))
        ' Nothing for chkAutoRename stands for an unticked box, and the stored "False" below
        ' checks that. drpPictureSizeType "MB" is checked again when the page is shown.
        client.PostBack(Path, Fields(form, New Dictionary(Of String, String) From {{"txtMaxPictureSize", "2048"}, {"txtTransparency", "30"}, {"txtAllowFlash", "swf"}, {"txtAllowFiles", "doc,txt"}, {"chkAutoRename", Nothing}, {"drpPictureSizeType", "MB"}}), "btnSave")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Assert.Equal("2048", Setting("basesetting.txtMaxPictureSize"))
        Assert.Equal("False", Setting("basesetting.chkAutoRename"))
        form = client.Get(Path)
        Assert.Matches("value=""2048""", form)
        ' The order of the selected and value attributes on the option is not fixed, so either
        ' order is accepted.
        Assert.Matches("selected=""selected""[^>]*value=""MB""|value=""MB""[^>]*selected=""selected""", form)
    End Sub

    <Fact>
    Public Sub MailSettingsSendATestMailAndAreSavedInWebConfig()
        Dim client = site.AdminClient()
        Const Path = "admin/Settings/mailsettings.aspx"
        Dim form = client.Get(Path)
        ' The SMTP port is read from web.config before anything is saved. Both the shown form and
        ' the file after the save are compared with it.
        Dim smtp = site.WebConfig().Descendants("network").Single()
        Assert.Contains("value=""" & smtp.Attribute("port").Value & """", form)
        ' A fresh address makes this run's mail findable among any .eml files already in the mail
        ' folder.
        Dim sendTo = Guid.NewGuid().ToString("N") & "@example.com"
        client.PostBack(Path, Fields(form, New Dictionary(Of String, String) From {{"txtFrom", "site@example.com"}, {"txtSendToEmail", sendTo}}), "btnSend")
        Assert.Contains("测试邮件已发送", client.Get(client.LastUrl))
        ' The mail folder sits beside the site folder. The check passes when any .eml file there
        ' contains the new address.
        Assert.Contains(IO.Directory.GetFiles(IO.Path.Combine(site.SiteDir, "..", "mail"), "*.eml").Select(Function(f) IO.File.ReadAllText(f)), Function(mail) mail.Contains(sendTo))

        form = client.Get(Path)
        ' The form is fetched again so the save posts the page's current hidden fields rather than
        ' those from before the test mail.
        client.PostBack(Path, Fields(form, New Dictionary(Of String, String) From {{"txtFrom", "site@example.com"}}), "btnSave")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        ' Saving web.config restarts the site: the new settings show once it has.
        Dim shown = False
        ' Polls up to 60 times, 500 ms apart (about 30 seconds), with a new admin session on each
        ' try. Errors are swallowed until the page shows the saved sender.
        For attempt = 1 To 60
            Threading.Thread.Sleep(500)
            Try
                shown = site.AdminClient().Get(Path).Contains("value=""site@example.com""")
            Catch ex As Exception ' while it restarts: no answer, or an error page without a verify code to read
            End Try
            If shown Then Exit For
        Next
        Assert.True(shown)
        Assert.Equal("site@example.com", site.WebConfig().Descendants("smtp").Single().Attribute("from").Value)
        ' Only the sender was posted, so the port in the rewritten web.config must still be the
        ' one read before.
        Assert.Equal(smtp.Attribute("port").Value, site.WebConfig().Descendants("network").Single().Attribute("port").Value)
    End Sub

    <Fact>
    Public Sub RegistrationSettingsAreSaved()
        Dim client = site.AdminClient()
        Const Path = "admin/Settings/registersetting.aspx"
        Dim form = client.Get(Path)
        ' The "$7" suffix picks one box of the check box list by its index. Only that box is
        ' ticked, so the stored value is just "QQ".
        client.PostBack(Path, Fields(form, New Dictionary(Of String, String) From {{"chkRequireCodeWhenLogin", "on"}, {"CheckBoxListAllowFields$7", "QQ"}, {"txtPasswordLenth", "8"}}), "btnSave")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Assert.Equal("True", Setting("registersetting.chkRequireCodeWhenLogin"))
        Assert.Equal("QQ", Setting("registersetting.CheckBoxListAllowFields"))
        Assert.Equal("8", Setting("registersetting.txtPasswordLenth"))
    End Sub

    <Fact>
    Public Sub ScoreTypeIsSavedAndListedAndTheFormulaWorksTheTotalsOutOrIsRefused()
        Dim client = site.AdminClient()
        ' score=2 opens the editor for the second extended score, whose page names the ExtScore2
        ' field.
        Const EditPath = "admin/Settings/updatescoresetting.aspx?score=2"
        Dim form = client.Get(EditPath)
        Assert.Contains("ExtScore2", form)
        client.PostBack(EditPath, Fields(form, New Dictionary(Of String, String) From {{"txtName", "金币"}, {"txtUnit", "枚"}, {"txtStart", "20"}}), "btnSave")
        Assert.EndsWith("/admin/Settings/scoressetting.aspx", client.LastUrl)
        Assert.Equal("金币", Setting("score2.txtName"))

        Const Path = "admin/Settings/scoressetting.aspx"
        form = client.Get(Path)
        Assert.Contains("金币", form)
        ' A formula with a statement appended after a field reference must be refused and nothing
        ' stored under the formula key.
        client.PostBack(Path, Fields(form, New Dictionary(Of String, String) From {{"txtFormula", "{@ExtScore1};DELETE FROM tordevik_Users"}}), "btnSave")
        Assert.Contains("公式不正确", client.Get(client.LastUrl))
        Assert.Null(Setting("scoressetting.txtFormula"))
        ' With ExtScore1 = 3 and ExtScore2 = 4, the formula below gives (3 + 4) * 2 = 14. With
        ' chkUpdate ticked, that value is expected in the admin's Score.
        site.Execute("UPDATE tordevik_Users SET ExtScore1 = 3, ExtScore2 = 4 WHERE UserName = @p0", site.AdminName)
        form = client.Get(Path)
        client.PostBack(Path, Fields(form, New Dictionary(Of String, String) From {{"txtFormula", "({@ExtScore1}+{@ExtScore2})*2"}, {"chkUpdate", "on"}}), "btnSave")
        Assert.Equal("({@ExtScore1}+{@ExtScore2})*2", Setting("scoressetting.txtFormula"))
        Assert.Equal(14L, site.Scalar("SELECT Score FROM tordevik_Users WHERE UserName = @p0", site.AdminName))
    End Sub

End Class
