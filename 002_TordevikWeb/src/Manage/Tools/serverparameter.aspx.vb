' Fills labels with facts about the server, the current request and the web assembly on every
' load; the page has no postback handling.
Namespace Manage.Tools

    ''' <summary>~/admin/Tools/serverparameter.aspx: the server's name, the site's folder, the processor, the domain and visitor's address asked for, the .NET and product versions.</summary>
    Public Class serverparameter
        Inherits Base

        Protected WithEvents lblCmsVersion As Label
        Protected WithEvents lblCpu As Label
        Protected WithEvents lblDomain As Label
        Protected WithEvents lblGenMuLu As Label
        Protected WithEvents lblHostName As Label
        Protected WithEvents lblIp As Label
        Protected WithEvents lblNetVersion As Label

        Private Sub serverparameter_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Dim product As Reflection.Assembly = GetType(serverparameter).Assembly
            lblHostName.Text = Server.HtmlEncode(Server.MachineName)
            lblGenMuLu.Text = Server.HtmlEncode(Request.PhysicalApplicationPath)
            ' When the PROCESSOR_IDENTIFIER variable is unset, the processor count is shown
            ' instead, such as "4 CPU".
            lblCpu.Text = Server.HtmlEncode(If(Environment.GetEnvironmentVariable("PROCESSOR_IDENTIFIER"), Environment.ProcessorCount & " CPU"))
            lblDomain.Text = Server.HtmlEncode(Request.Url.Host)
            lblIp.Text = Server.HtmlEncode(Request.UserHostAddress)
            ' Environment.Version is the runtime's version, digits and dots only, so it is not
            ' encoded.
            lblNetVersion.Text = Environment.Version.ToString()
            ' The product name comes from the assembly's AssemblyProduct attribute and the number
            ' from its assembly version, joined by a space.
            lblCmsVersion.Text = Server.HtmlEncode(Reflection.CustomAttributeExtensions.GetCustomAttribute(Of Reflection.AssemblyProductAttribute)(product).Product & " " & product.GetName().Version.ToString())
        End Sub

    End Class

End Namespace
