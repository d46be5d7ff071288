Namespace Tordevik.Config

    ''' <summary>The SMTP server that the site sends its mail through: web.config's system.net/mailSettings/smtp, which System.Net.Mail reads.</summary>
    Public Class MailSettings

        Public Shared Function GetSettings() As Net.Configuration.SmtpSection
            Return CType(Web.Configuration.WebConfigurationManager.GetSection("system.net/mailSettings/smtp"), Net.Configuration.SmtpSection)
        End Function

        ''' <summary>Writes the settings into the site's web.config, in place (Mono's Configuration.Save would drop its other sections); the site restarts.</summary>
        Public Shared Sub Save(ByVal host As String, ByVal port As Integer, ByVal enableSsl As Boolean, ByVal from As String, ByVal userName As String, ByVal password As String)
            Dim path As String = HttpContext.Current.Server.MapPath("~/web.config")
            Dim config As New Xml.XmlDocument()
            config.Load(path)
            Dim smtp As Xml.XmlElement = CType(config.SelectSingleNode("/configuration/system.net/mailSettings/smtp"), Xml.XmlElement)
            smtp.SetAttribute("from", from)
            Dim network As Xml.XmlElement = CType(smtp.SelectSingleNode("network"), Xml.XmlElement)
            network.SetAttribute("host", host)
            network.SetAttribute("port", port.ToString())
            network.SetAttribute("enableSsl", enableSsl.ToString().ToLowerInvariant())
            network.SetAttribute("userName", userName)
            network.SetAttribute("password", password)
            ' Mono restarts the site the moment web.config changes, losing the answer to this request: save once it is sent.
            Threading.ThreadPool.QueueUserWorkItem(Sub(state)
                                                       Threading.Thread.Sleep(1000)
                                                       config.Save(path)
                                                   End Sub)
        End Sub

    End Class

End Namespace
