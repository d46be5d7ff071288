''' <summary>What a browser sends of a form besides its hidden fields: the text boxes' values, the checked radio buttons and check boxes, the selected options.</summary>
Friend Module Forms

    Public Function Fields(html As String) As Dictionary(Of String, String)
        Dim form As New Dictionary(Of String, String)
        For Each tag As Match In Regex.Matches(html, "<input[^>]*>", RegexOptions.IgnoreCase)
            Dim type = Attr(tag.Value, "type"), name = Attr(tag.Value, "name")
            If name Is Nothing Then Continue For
            If type = "text" OrElse type = "password" OrElse ((type = "radio" OrElse type = "checkbox") AndAlso tag.Value.Contains("checked=""checked""")) Then
                form(name) = WebUtility.HtmlDecode(If(Attr(tag.Value, "value"), If(type = "checkbox", "on", "")))
            End If
        Next
        For Each area As Match In Regex.Matches(html, "<textarea[^>]*name=""([^""]+)""[^>]*>(.*?)</textarea>", RegexOptions.Singleline)
            form(area.Groups(1).Value) = WebUtility.HtmlDecode(area.Groups(2).Value.TrimStart(ControlChars.Cr, ControlChars.Lf))
        Next
        For Each list As Match In Regex.Matches(html, "<select[^>]*name=""([^""]+)""[^>]*>(.*?)</select>", RegexOptions.Singleline)
            Dim selected = Regex.Match(list.Groups(2).Value, "<option[^>]*selected=""selected""[^>]*value=""([^""]*)""")
            If Not selected.Success Then selected = Regex.Match(list.Groups(2).Value, "<option[^>]*value=""([^""]*)""")
            If selected.Success Then form(list.Groups(1).Value) = WebUtility.HtmlDecode(selected.Groups(1).Value)
        Next
        Return form
    End Function

    ''' <summary>The form's fields with some set by their short names (the end of the control's name).</summary>
    Public Function Fields(html As String, changes As Dictionary(Of String, String)) As Dictionary(Of String, String)
        Dim form = Fields(html)
        For Each change In changes
            Dim name = form.Keys.FirstOrDefault(Function(k) k.EndsWith("$" & change.Key))
            If change.Value Is Nothing Then
                form.Remove(name)
            Else
                form(If(name, change.Key)) = change.Value
            End If
        Next
        Return form
    End Function

    ''' <summary>Posts the page got last from <paramref name="html"/> back as a browser sends a form with a file (multipart/form-data):
    ''' its hidden fields, <paramref name="fields"/> (full names), the file in input <paramref name="fileInput"/> (short name) and the button (short name).
    ''' Returns the address it ends at (after redirects).</summary>
    Public Function PostFile(client As SiteClient, path As String, html As String, fields As Dictionary(Of String, String), fileInput As String, file As Byte(), button As String) As String
        Dim boundary = "----" & Guid.NewGuid().ToString("N")
        Dim body As New MemoryStream()
        Dim write = Sub(text As String)
                        Dim bytes = Encoding.UTF8.GetBytes(text)
                        body.Write(bytes, 0, bytes.Length)
                    End Sub
        Dim form = Regex.Matches(html, "<input[^>]*type=""hidden""[^>]*>").Cast(Of Match)().Where(Function(m) Attr(m.Value, "name") IsNot Nothing) _
            .ToDictionary(Function(m) Attr(m.Value, "name"), Function(m) WebUtility.HtmlDecode(If(Attr(m.Value, "value"), "")))
        For Each pair In fields
            form(pair.Key) = pair.Value
        Next
        form(Regex.Match(html, "name=""([^""]*\$" & button & ")""").Groups(1).Value) = "1"
        For Each pair In form
            write("--" & boundary & vbCrLf & "Content-Disposition: form-data; name=""" & pair.Key & """" & vbCrLf & vbCrLf & pair.Value & vbCrLf)
        Next
        write("--" & boundary & vbCrLf & "Content-Disposition: form-data; name=""" & Regex.Match(html, "name=""([^""]*\$" & fileInput & ")""").Groups(1).Value & """; filename=""file.bin""" & vbCrLf &
              "Content-Type: application/octet-stream" & vbCrLf & vbCrLf)
        body.Write(file, 0, file.Length)
        write(vbCrLf & "--" & boundary & "--" & vbCrLf)
        Dim request = CType(WebRequest.Create(New Uri(New Uri(SiteClient.BaseUrl), path)), HttpWebRequest)
        request.CookieContainer = client.Cookies
        request.Method = "POST"
        request.ContentType = "multipart/form-data; boundary=" & boundary
        Using stream = request.GetRequestStream()
            body.WriteTo(stream)
        End Using
        Using response = request.GetResponse()
            Return response.ResponseUri.ToString()
        End Using
    End Function

    Private Function Attr(tag As String, name As String) As String
        Dim m = Regex.Match(tag, "\b" & name & "=""([^""]*)""", RegexOptions.IgnoreCase)
        Return If(m.Success, m.Groups(1).Value, Nothing)
    End Function

End Module
