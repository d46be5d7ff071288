''' <summary>The columns (admin/Column): list, add, edit, enable and delete; the special topics (admin/Special).</summary>
<Collection("site")>
Public Class ColumnTests

    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    ''' <summary>What a browser posts of the form besides its hidden fields: the text boxes, the checked radios and check boxes,
    ''' each list's selected option (its first when none is), with <paramref name="changes"/> (short names) over them.</summary>
    Friend Shared Function Browser(html As String, changes As Dictionary(Of String, String)) As Dictionary(Of String, String)
        Dim form As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(html, "<input[^>]*>")
            Dim type = Regex.Match(input.Value, "type=""(\w+)""").Groups(1).Value
            Dim name = Regex.Match(input.Value, "name=""([^""]+)""").Groups(1).Value
            If name <> "" AndAlso (type = "text" OrElse ((type = "radio" OrElse type = "checkbox") AndAlso input.Value.Contains("checked=""checked""")) ) Then
                form(name) = WebUtility.HtmlDecode(Regex.Match(input.Value, "value=""([^""]*)""").Groups(1).Value)
            End If
        Next
        For Each list As Match In Regex.Matches(html, "<select[^>]*name=""([^""]+)""[^>]*>(.*?)</select>", RegexOptions.Singleline)
            Dim chosen = Regex.Match(list.Groups(2).Value, "<option selected=""selected"" value=""([^""]*)""")
            If Not chosen.Success Then chosen = Regex.Match(list.Groups(2).Value, "<option[^>]*value=""([^""]*)""")
            If chosen.Success Then form(list.Groups(1).Value) = WebUtility.HtmlDecode(chosen.Groups(1).Value)
        Next
        For Each change In changes
            form(If(form.Keys.FirstOrDefault(Function(k) k.EndsWith("$" & change.Key)), change.Key)) = change.Value
        Next
        Return form
    End Function

    ''' <summary>The name that a link button posts back under (a link has no name attribute).</summary>
    Friend Shared Function LinkName(html As String, id As String) As String
        Return Regex.Match(html, "__doPostBack\(&#39;([^&]*\$" & id & ")&#39;").Groups(1).Value
    End Function

    Private Function ColumnId(name As String) As Integer
        Return CInt(site.Scalar("SELECT ColumnId FROM tordevik_Columns WHERE ColumnName = @p0", name))
    End Function

    <Fact>
    Public Sub ContentColumnIsAddedListedEditedAndDeleted()
        Dim client = site.AdminClient()
        Dim name = "col" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim form = client.Get("admin/Column/generalcolumnadd.aspx")
        Dim model = Regex.Match(form, "<option value=""(\d+)"">文章</option>").Groups(1).Value
        client.PostBack("admin/Column/generalcolumnadd.aspx", Browser(form, New Dictionary(Of String, String) From {{"txtColumnCName", ""}, {"dplModel", model}}), "Button5")
        Assert.EndsWith("/admin/Column/generalcolumnadd.aspx", client.LastUrl)
        client.PostBack("admin/Column/generalcolumnadd.aspx", Browser(form, New Dictionary(Of String, String) From {{"txtColumnCName", name}, {"txtColumnCode", name}, {"dplModel", model}, {"txtShowOrder", "3"}}), "Button5")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Dim id = ColumnId(name)
        Assert.Equal(CLng(model), site.Scalar("SELECT ModelId FROM tordevik_Columns WHERE ColumnId = @p0", id))
        Assert.Contains("generalcolumnedit.aspx?columnId=" & id & """>" & name & "</a>", client.Get("admin/Column/columnlist.aspx"))

        form = client.Get("admin/Column/generalcolumnedit.aspx?columnId=" & id)
        Assert.Contains("value=""" & name & """", form)
        client.PostBack("admin/Column/generalcolumnedit.aspx?columnId=" & id, Browser(form, New Dictionary(Of String, String) From {{"txtColumnCName", name & "x"}}), "Button5")
        Assert.Equal(3L, site.Scalar("SELECT ShowOrder FROM tordevik_Columns WHERE ColumnId = @p0", id))
        Assert.Equal(name & "x", site.Scalar("SELECT ColumnName FROM tordevik_Columns WHERE ColumnId = @p0", id))

        Dim list = client.Get("admin/Column/columnlist.aspx")
        client.PostBack("admin/Column/columnlist.aspx", New Dictionary(Of String, String) From {{"hiddenIds", id.ToString()}}, eventTarget:=LinkName(list, "btnUnEnable"))
        Assert.False(CBool(site.Scalar("SELECT IsEnable FROM tordevik_Columns WHERE ColumnId = @p0", id)))
        client.PostBack("admin/Column/columnlist.aspx", New Dictionary(Of String, String) From {{"hiddenIds", id.ToString()}}, eventTarget:=LinkName(list, "btnDelete"))
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_Columns WHERE ColumnId = @p0", id))
    End Sub

    <Fact>
    Public Sub LinkColumnNeedsItsAddressAndIsEdited()
        Dim client = site.AdminClient()
        Dim name = "link" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Const Add = "admin/Column/linkcolumnadd.aspx?returnUrl=columnlist.aspx"
        Dim form = client.Get(Add)
        Dim fields = New Dictionary(Of String, String) From {{"txtColumnCName", name}, {"txtColumnCode", name}, {"txtUrlAddress", ""}}
        Assert.Contains("链接地址不能为空。", client.PostBack(Add, Browser(form, fields), "Button7"))
        fields("txtUrlAddress") = "http://127.0.0.1/a"
        client.PostBack(Add, Browser(form, fields), "Button7")
        Dim id = ColumnId(name)
        Assert.Equal(1L, site.Scalar("SELECT ColumnType FROM tordevik_Columns WHERE ColumnId = @p0", id))

        Dim edit = "admin/Column/linkcolumnedit.aspx?columnId=" & id
        form = client.Get(edit)
        Assert.Contains("value=""http://127.0.0.1/a""", form)
        client.PostBack(edit, Browser(form, New Dictionary(Of String, String) From {{"txtUrlAddress", "http://127.0.0.1/b"}}), "Button7")
        Assert.Equal("http://127.0.0.1/b", site.Scalar("SELECT UrlAddress FROM tordevik_Columns WHERE ColumnId = @p0", id))
        Assert.Contains("linkcolumnedit.aspx?columnId=" & id & """>" & name & "</a>", client.Get("admin/Column/columnlist.aspx"))
    End Sub

    <Fact>
    Public Sub SingleColumnIsAddedAndEdited()
        Dim client = site.AdminClient()
        Dim name = "page" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Const Add = "admin/Column/singlecolumnadd.aspx?returnUrl=columnlist.aspx"
        Dim form = client.Get(Add)
        client.PostBack(Add, Browser(form, New Dictionary(Of String, String) From {{"txtColumnCName", name}, {"txtColumnCode", name}, {"txtColumnHtmlPageName", "about.html"}}), "Button3")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Dim id = ColumnId(name)
        Dim edit = "admin/Column/singlecolumnedit.aspx?columnId=" & id
        form = client.Get(edit)
        Assert.Contains("value=""about.html""", form)
        client.PostBack(edit, Browser(form, New Dictionary(Of String, String) From {{"txtColumnCName", name & "x"}}), "Button3")
        Assert.Equal("about.html", site.Scalar("SELECT ColumnHtmlPageName FROM tordevik_Columns WHERE ColumnName = @p0 AND ColumnType = 2", name & "x"))
    End Sub

End Class
