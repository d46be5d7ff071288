' Shows and edits the SMTP section through Tordevik.Config.MailSettings rather than the
' SettingsForm key store, so it fills and reads its controls itself. The Load handler reads the
' section once, on the first request. Saving passes the form's values to MailSettings.Save.
' Sending builds its own SmtpClient from the form as it stands, so a test can use values that have
' not been saved.
Namespace Manage.Settings

    ''' <summary>~/admin/Settings/mailsettings.aspx: the SMTP server the site sends mail through (web.config's mail settings), and a test mail sent through the server in the form.</summary>
    Public Class mailsettings
        Inherits SettingsForm

        Protected WithEvents CheckBoxEnableSSL As CheckBox
        Protected WithEvents ValidatorContainer19 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents btnSave As Tordevik.Control.Button
        Protected WithEvents btnSend As Tordevik.Control.Button
        Protected WithEvents sumSiteSetting As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtFrom As Tordevik.Control.TextBox
        Protected WithEvents txtFromTip As HtmlGenericControl
        Protected WithEvents txtPassword As Tordevik.Control.TextBox
        Protected WithEvents txtPasswordTip As HtmlGenericControl
        Protected WithEvents txtPort As Tordevik.Control.TextBox
        Protected WithEvents txtSendToEmail As Tordevik.Control.TextBox
        Protected WithEvents txtSmtp As Tordevik.Control.TextBox
        Protected WithEvents txtUsername As Tordevik.Control.TextBox
        Protected WithEvents txtUsernameTip As HtmlGenericControl

        Private Sub mailsettings_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            ' Read only when the page is first shown. On a postback the text boxes keep what the
            ' user typed.
            Dim smtp As Net.Configuration.SmtpSection = Tordevik.Config.MailSettings.GetSettings()
            txtSmtp.Text = smtp.Network.Host
            ' The port number is converted to text for the box.
            txtPort.Text = smtp.Network.Port
            CheckBoxEnableSSL.Checked = smtp.Network.EnableSsl
            txtFrom.Text = smtp.From
            txtUsername.Text = smtp.Network.UserName
            txtPassword.Text = smtp.Network.Password
        End Sub

        ''' <summary>Saves the settings into web.config, which restarts the site.</summary>
        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            ' Val reads the leading number of the text: "25" gives 25, and empty or non-numeric
            ' text gives 0.
            Tordevik.Config.MailSettings.Save(txtSmtp.Text, Val(txtPort.Text), CheckBoxEnableSSL.Checked, txtFrom.Text, txtUsername.Text, txtPassword.Text)
            ShowMessage("邮件参数设置", "设置已保存。", "mailsettings.aspx")
        End Sub

        ''' <summary>Sends a test mail to txtSendToEmail through the server in the form.</summary>
        Protected Sub btnSend_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Val's Double is converted to the Integer port argument. SSL follows the checkbox as
            ' it is now, not as saved.
            Dim smtp As New Net.Mail.SmtpClient(txtSmtp.Text, Val(txtPort.Text)) With {.EnableSsl = CheckBoxEnableSSL.Checked}
            ' An empty user name sends without credentials. Otherwise the user name and password
            ' from the form are used, even if the password is empty.
            If txtUsername.Text <> "" Then smtp.Credentials = New Net.NetworkCredential(txtUsername.Text, txtPassword.Text)
            Try
                smtp.Send(txtFrom.Text, txtSendToEmail.Text, "测试邮件", "这是一封测试邮件。")
            Catch ex As Exception When TypeOf ex Is Net.Mail.SmtpException OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is ArgumentException
                ShowMessage("发送测试邮件", "发送失败：" & ex.Message, "mailsettings.aspx")
                Return
            End Try
            ' Reached only when Send returned without throwing.
            ShowMessage("发送测试邮件", "测试邮件已发送。", "mailsettings.aspx")
        End Sub

    End Class

End Namespace
