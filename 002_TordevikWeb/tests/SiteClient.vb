''' <summary>
''' One browser session on the started site: keeps its cookies and, for each page it got, the hidden
''' fields and the names of the form's inputs, so that a test posts the page back as a browser does.
''' </summary>
Public Class SiteClient

    Public Shared ReadOnly BaseUrl As String = If(Environment.GetEnvironmentVariable("TORDEVIK_URL"), "http://127.0.0.1:8090/")

    Public ReadOnly Property Cookies As New CookieContainer()
    Private ReadOnly pages As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    Public Property LastUrl As String
    Public Property LastStatus As HttpStatusCode

    Public Function [Get](path As String) As String
        Return Remember(path, Encoding.UTF8.GetString(Send(path, Nothing)))
    End Function

    Public Function GetBytes(path As String) As Byte()
        Return Send(path, Nothing)
    End Function

    ''' <summary>Posts the last page got from <paramref name="path"/> back with its hidden fields, the
    ''' given fields and the given button. Short names stand for the control whose name ends in $name.
    ''' With <paramref name="file"/> (control, file name, text) the form goes as multipart, that file uploaded.</summary>
    Public Function PostBack(path As String, fields As Dictionary(Of String, String), Optional button As String = Nothing, Optional eventTarget As String = Nothing, Optional file As Tuple(Of String, String, String) = Nothing) As String
        Dim html As String = Nothing
        pages.TryGetValue(Key(path), html)
        Dim form As New Dictionary(Of String, String)
        For Each m As Match In Regex.Matches(If(html, ""), "<input[^>]*type=""hidden""[^>]*>", RegexOptions.IgnoreCase)
            Dim name = Attr(m.Value, "name")
            If name IsNot Nothing Then form(name) = WebUtility.HtmlDecode(If(Attr(m.Value, "value"), ""))
        Next
        If fields IsNot Nothing Then
            For Each pair In fields
                form(FullName(html, pair.Key)) = pair.Value
            Next
        End If
        If eventTarget IsNot Nothing Then form("__EVENTTARGET") = FullName(html, eventTarget)
        If button IsNot Nothing Then
            Dim name = FullName(html, button)
            If Regex.IsMatch(If(html, ""), "<input[^>]*type=""image""[^>]*name=""" & Regex.Escape(name) & """", RegexOptions.IgnoreCase) Then
                form(name & ".x") = "1"
                form(name & ".y") = "1"
            Else
                form(name) = "1"
            End If
        End If
        If file IsNot Nothing Then
            Const Boundary = "----SiteClientBoundary"
            Dim parts = form.Select(Function(p) "--" & Boundary & vbCrLf & "Content-Disposition: form-data; name=""" & p.Key & """" & vbCrLf & vbCrLf & p.Value & vbCrLf).ToList()
            parts.Add("--" & Boundary & vbCrLf & "Content-Disposition: form-data; name=""" & FullName(html, file.Item1) & """; filename=""" & file.Item2 & """" & vbCrLf &
                "Content-Type: text/plain" & vbCrLf & vbCrLf & file.Item3 & vbCrLf & "--" & Boundary & "--" & vbCrLf)
            Return Remember(path, Encoding.UTF8.GetString(Send(path, String.Concat(parts), "multipart/form-data; boundary=" & Boundary)))
        End If
        Dim body = String.Join("&", form.Select(Function(p) Uri.EscapeDataString(p.Key) & "=" & Uri.EscapeDataString(p.Value)))
        Return Remember(path, Encoding.UTF8.GetString(Send(path, body)))
    End Function

    ''' <summary>Posts <paramref name="json"/> to a web service method as a page's script does; returns the answer (LastStatus tells whether it failed).</summary>
    Public Function PostJson(path As String, json As String) As String
        Return Encoding.UTF8.GetString(Send(path, json, "application/json; charset=utf-8"))
    End Function

    Private Function Send(path As String, body As String, Optional contentType As String = "application/x-www-form-urlencoded") As Byte()
        Dim request = CType(WebRequest.Create(New Uri(New Uri(BaseUrl), path)), HttpWebRequest)
        request.CookieContainer = cookies
        request.Timeout = 120000
        If body IsNot Nothing Then
            request.Method = "POST"
            request.ContentType = contentType
            Dim data = Encoding.UTF8.GetBytes(body)
            Using s = request.GetRequestStream()
                s.Write(data, 0, data.Length)
            End Using
        End If
        Dim response As HttpWebResponse
        Try
            response = CType(request.GetResponse(), HttpWebResponse)
        Catch ex As WebException When ex.Response IsNot Nothing
            response = CType(ex.Response, HttpWebResponse)
        End Try
        Using response
            LastUrl = response.ResponseUri.ToString()
            LastStatus = response.StatusCode
            Using s = response.GetResponseStream(), buffer As New MemoryStream()
                s.CopyTo(buffer)
                Return buffer.ToArray()
            End Using
        End Using
    End Function

    Private Function Remember(path As String, html As String) As String
        pages(Key(path)) = html
        pages(Key(LastUrl)) = html
        Return html
    End Function

    Private Shared Function Key(path As String) As String
        Return New Uri(New Uri(BaseUrl), path).AbsolutePath
    End Function

    Private Shared Function FullName(html As String, name As String) As String
        Dim m = Regex.Match(If(html, ""), "name=""([^""]*\$" & Regex.Escape(name) & ")""")
        Return If(m.Success, m.Groups(1).Value, name)
    End Function

    Friend Shared Function Attr(tag As String, name As String) As String
        Dim m = Regex.Match(tag, "\b" & name & "=""([^""]*)""", RegexOptions.IgnoreCase)
        Return If(m.Success, m.Groups(1).Value, Nothing)
    End Function

End Class
