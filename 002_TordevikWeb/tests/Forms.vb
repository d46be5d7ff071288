''' <summary>What a browser sends of a form besides its hidden fields: the text boxes' values, the checked radio buttons and check boxes, the selected options;
''' and the names that its controls post back under.</summary>
Friend Module Forms

    Public Function Fields(html As String) As Dictionary(Of String, String)
        Dim form As New Dictionary(Of String, String)
        For Each tag As Match In Regex.Matches(html, "<input[^>]*>", RegexOptions.IgnoreCase)
            Dim type = SiteClient.Attr(tag.Value, "type"), name = SiteClient.Attr(tag.Value, "name")
            If name Is Nothing Then Continue For
            If type = "text" OrElse type = "password" OrElse ((type = "radio" OrElse type = "checkbox") AndAlso tag.Value.Contains("checked=""checked""")) Then
                form(name) = WebUtility.HtmlDecode(If(SiteClient.Attr(tag.Value, "value"), If(type = "checkbox", "on", "")))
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

    ''' <summary>The name (for a link button: its post-back target) of control <paramref name="id"/>, in the table row that
    ''' shows <paramref name="rowText"/> when given.</summary>
    Public Function Target(html As String, id As String, Optional rowText As String = Nothing) As String
        If rowText IsNot Nothing Then html = Regex.Matches(html, "<tr[^>]*>(?:(?!</tr>).)*</tr>", RegexOptions.Singleline).Cast(Of Match)().First(Function(r) r.Value.Contains(rowText)).Value
        Return Regex.Match(html, "(?:name=""|__doPostBack\((?:'|&#39;))([^""'&]*\$" & id & ")[""'&]").Groups(1).Value
    End Function

End Module
