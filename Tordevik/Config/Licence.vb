Namespace Tordevik.Config

    ''' <summary>
    ''' The site's licence. A licence is asked for with a request code made from the request (organization,
    ''' type: 0 a domain, 1 this server; the domain); the licence file got for it is sent with the code to the
    ''' licence server that appSetting LicenceServerUrl names, and is installed only when that server accepts
    ''' it (answers 200 with "VALID"). Without the setting no licence is accepted.
    ''' </summary>
    Public Class Licence

        Public Shared Function RequestCode(ByVal organization As String, ByVal licenceType As Integer, ByVal domain As String) As String
            Dim bound As String = If(licenceType = 0, domain, Environment.MachineName)
            Dim hash() As Byte = Security.Cryptography.SHA1.Create().ComputeHash(Text.Encoding.UTF8.GetBytes(organization & "|" & licenceType & "|" & bound))
            Dim hex As String = BitConverter.ToString(hash).Replace("-", "")
            Return String.Join("-", Enumerable.Range(0, 5).Select(Function(i) hex.Substring(i * 8, 8)))
        End Function

        ''' <summary>Asks the licence server about the licence file; True when it accepts it.</summary>
        Public Shared Function Verify(ByVal code As String, ByVal licence() As Byte) As Boolean
            Dim url As String = ConfigurationManager.AppSettings("LicenceServerUrl")
            If String.IsNullOrEmpty(url) Then Return False
            Using client As New Net.WebClient()
                Try
                    Dim answer() As Byte = client.UploadValues(url, New Specialized.NameValueCollection From {{"code", code}, {"licence", Convert.ToBase64String(licence)}})
                    Return Text.Encoding.UTF8.GetString(answer) = "VALID"
                Catch ex As Net.WebException
                    Return False
                End Try
            End Using
        End Function

        ''' <summary>The installed licence ("licence.Organization", "licence.Type", "licence.Domain" in the site's settings); empty when there is none.</summary>
        Public Shared Function GetLicence() As Dictionary(Of String, String)
            Return New Settings().GetValues("licence.")
        End Function

        Public Shared Sub Install(ByVal organization As String, ByVal licenceType As Integer, ByVal domain As String)
            Call New Settings().Save(New Dictionary(Of String, String) From {{"licence.Organization", organization}, {"licence.Type", licenceType.ToString()}, {"licence.Domain", domain}})
        End Sub

    End Class

End Namespace
