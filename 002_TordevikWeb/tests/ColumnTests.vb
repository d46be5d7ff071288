''' <summary>The columns (admin/Column): content, link and single-page columns added and edited; the list (disable, delete), move and merge; the dialogs of the column forms.</summary>
<Collection("site")>
Public Class ColumnTests

    ''' <summary>
    ''' This is the installed site shared by the xunit "site" collection. Tests here give each
    ''' column a name with a fresh GUID part, so their rows don't meet other tests' rows in the same
    ''' database.
    ''' </summary>
    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    ''' <summary>
    ''' Finds a column by its name. The names that the tests make carry six hex digits of a new
    ''' GUID, so one name stands for one column.
    ''' </summary>
    Private Function ColumnId(name As String) As Integer
        Return CInt(site.Scalar("SELECT ColumnId FROM tordevik_Columns WHERE ColumnName = @p0", name))
    End Function

    <Fact>
    Public Sub ContentColumnIsAddedListedEditedAndDeleted()
        Dim client = site.AdminClient()
        ' A GUID in "N" form is 32 hex digits; the first six make the name, which is then used as
        ' both the column's name and its code.
        Dim name = "col" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim form = client.Get("admin/Column/generalcolumnadd.aspx")
        ' The model id is taken from the add form's drop-down, from the option labelled 文章, rather
        ' than fixed in the test. AddContentColumn reads it the same way.
        Dim model = Regex.Match(form, "<option value=""(\d+)"">文章</option>").Groups(1).Value
        ' The first post has an empty name. The only check is that the client is still on the add
        ' page afterwards, rather than sent to the message dialog as the next, valid post is.
        client.PostBack("admin/Column/generalcolumnadd.aspx", Fields(form, New Dictionary(Of String, String) From {{"txtColumnCName", ""}, {"dplModel", model}}), "Button5")
        Assert.EndsWith("/admin/Column/generalcolumnadd.aspx", client.LastUrl)
        ' The valid post also sets show order 3, charge option RadioButton4 and 5 hours. The edit
        ' part of the test checks these values after the form reloads and after a save that
        ' changes only the name.
        client.PostBack("admin/Column/generalcolumnadd.aspx", Fields(form, New Dictionary(Of String, String) From {{"txtColumnCName", name}, {"txtColumnCode", name}, {"dplModel", model}, {"txtShowOrder", "3"}, {"charge", "RadioButton4"}, {"txtHours", "5"}}), "Button5")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Dim id = ColumnId(name)
        ' The database gives integer columns back as Long. That is why the model id is turned with
        ' CLng and why the later expected values are written 5L, 3L and 0L.
        Assert.Equal(CLng(model), site.Scalar("SELECT ModelId FROM tordevik_Columns WHERE ColumnId = @p0", id))
        ' The column list must link the new name to its edit page with the column's id in the
        ' query string.
        Assert.Contains("generalcolumnedit.aspx?columnId=" & id & """>" & name & "</a>", client.Get("admin/Column/columnlist.aspx"))

        form = client.Get("admin/Column/generalcolumnedit.aspx?columnId=" & id)
        Assert.Contains("value=""" & name & """", form)
        ' Checks that the saved charge choice comes back as the checked radio button. The regex
        ' allows any prefix on the control's id and name.
        Assert.Matches("id=""[^""]*RadioButton4"" type=""radio"" name=""[^""]*charge"" value=""RadioButton4"" checked=""checked""", form)
        Assert.Equal(5L, site.Scalar("SELECT ChargeHours FROM tordevik_Columns WHERE ColumnId = @p0", id))
        ' The edit form is posted back with only the name changed. The next two assertions show
        ' that the show order set on adding is kept and that the new name is saved.
        client.PostBack("admin/Column/generalcolumnedit.aspx?columnId=" & id, Fields(form, New Dictionary(Of String, String) From {{"txtColumnCName", name & "x"}}), "Button5")
        Assert.Equal(3L, site.Scalar("SELECT ShowOrder FROM tordevik_Columns WHERE ColumnId = @p0", id))
        Assert.Equal(name & "x", site.Scalar("SELECT ColumnName FROM tordevik_Columns WHERE ColumnId = @p0", id))

        ' The list page is fetched so that Target can find the event target of its buttons. The
        ' column to act on is posted in hiddenIds.
        Dim list = client.Get("admin/Column/columnlist.aspx")
        client.PostBack("admin/Column/columnlist.aspx", New Dictionary(Of String, String) From {{"hiddenIds", id.ToString()}}, eventTarget:=Target(list, "btnUnEnable"))
        ' Disabling leaves the row in place with IsEnable false; the delete that follows removes
        ' the row.
        Assert.False(CBool(site.Scalar("SELECT IsEnable FROM tordevik_Columns WHERE ColumnId = @p0", id)))
        client.PostBack("admin/Column/columnlist.aspx", New Dictionary(Of String, String) From {{"hiddenIds", id.ToString()}}, eventTarget:=Target(list, "btnDelete"))
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_Columns WHERE ColumnId = @p0", id))
    End Sub

    ''' <summary>
    ''' Adds a content column of the 文章 model with only a unique name and code, and returns its id
    ''' through ColumnId.
    ''' </summary>
    Private Function AddContentColumn(client As SiteClient) As Integer
        Dim name = "c" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Const Add = "admin/Column/generalcolumnadd.aspx"
        Dim form = client.Get(Add)
        Dim model = Regex.Match(form, "<option value=""(\d+)"">文章</option>").Groups(1).Value
        client.PostBack(Add, Fields(form, New Dictionary(Of String, String) From {{"txtColumnCName", name}, {"txtColumnCode", name}, {"dplModel", model}}), "Button5")
        Return ColumnId(name)
    End Function

    <Fact>
    Public Sub ColumnIsMovedButNotUnderItsOwnChild()
        Dim client = site.AdminClient()
        Dim a = AddContentColumn(client), b = AddContentColumn(client)
        Const Move = "admin/Column/columnmove.aspx"
        ' Moves b under a, so that a now has a child for the refused cases that follow.
        client.PostBack(Move, Fields(client.Get(Move), New Dictionary(Of String, String) From {{"dplColumnSource", b.ToString()}, {"dplColumnPurpose", a.ToString()}}), "btnOk")
        Assert.Equal(CLng(a), site.Scalar("SELECT ParentId FROM tordevik_Columns WHERE ColumnId = @p0", b))
        ' Moving a under b, which is now a's own child, must answer with the text 下级栏目. The next
        ' line shows that a keeps ParentId 0, the value that columns added here get.
        Assert.Contains("下级栏目", client.PostBack(Move, Fields(client.Get(Move), New Dictionary(Of String, String) From {{"dplColumnSource", a.ToString()}, {"dplColumnPurpose", b.ToString()}}), "btnOk"))
        Assert.Equal(0L, site.Scalar("SELECT ParentId FROM tordevik_Columns WHERE ColumnId = @p0", a))
    End Sub

    <Fact>
    Public Sub ContentColumnsOfOneModelAreMergedButNotIntoOneBelow()
        Dim client = site.AdminClient()
        Dim a = AddContentColumn(client), b = AddContentColumn(client)
        Const Merge = "admin/Column/columnmerge.aspx"
        ' Merging a column into itself is refused before anything else is tried.
        Assert.Contains("不能是同一个栏目", client.PostBack(Merge, Fields(client.Get(Merge), New Dictionary(Of String, String) From {{"dplColumnSource", a.ToString()}, {"dplColumnPurpose", a.ToString()}}), "btnOk"))
        ' The move puts b under a, so that the next merge would go into a column below its source.
        client.PostBack("admin/Column/columnmove.aspx", Fields(client.Get("admin/Column/columnmove.aspx"), New Dictionary(Of String, String) From {{"dplColumnSource", b.ToString()}, {"dplColumnPurpose", a.ToString()}}), "btnOk")
        ' Merging a into its child b is refused, and b is still under a afterwards.
        Assert.Contains("下级栏目", client.PostBack(Merge, Fields(client.Get(Merge), New Dictionary(Of String, String) From {{"dplColumnSource", a.ToString()}, {"dplColumnPurpose", b.ToString()}}), "btnOk"))
        Assert.Equal(CLng(a), site.Scalar("SELECT ParentId FROM tordevik_Columns WHERE ColumnId = @p0", b))
        ' Merging b into a removes b's row and keeps a's row.
        client.PostBack(Merge, Fields(client.Get(Merge), New Dictionary(Of String, String) From {{"dplColumnSource", b.ToString()}, {"dplColumnPurpose", a.ToString()}}), "btnOk")
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_Columns WHERE ColumnId = @p0", b))
        Assert.Equal(1L, site.Scalar("SELECT COUNT(*) FROM tordevik_Columns WHERE ColumnId = @p0", a))
    End Sub

    <Fact>
    Public Sub DialogsOfTheColumnFormsOfferTheirChoices()
        Dim client = site.AdminClient()
        Dim id = AddContentColumn(client)
        ' Each type dialog writes the parent id it was given into its confirm call, together with
        ' its type: 'single' for one dialog and 'link' for the other.
        Assert.Contains("confirm('" & id & "','single')", client.Get("admin/Dialog/selectcolumntype.aspx?parentId=" & id))
        Assert.Contains("confirm('" & id & "','link')", client.Get("admin/Dialog/selectspecialtype.aspx?parentId=" & id))
        ' Each naming-rule dialog must render a control whose posted name ends in $ButtonSubmit.
        For Each rule In {"selectpathrule", "selectfilerule", "selectcontentnamerule", "selectcontentpathrule"}
            Assert.Contains("$ButtonSubmit""", client.Get("admin/Dialog/" & rule & ".aspx"))
        Next
        ' The change-link dialog is only checked to answer with HTTP 200.
        client.Get("admin/Dialog/changelink.aspx")
        Assert.Equal(HttpStatusCode.OK, client.LastStatus)
        ' The template dialog must offer default.tordevik. The quotes around it appear
        ' HTML-encoded as &#39; inside the href.
        Assert.Contains("href=""javascript:ok(&#39;default.tordevik&#39;);""", client.Get("admin/Dialog/selectTemplate.aspx"))
        ' The change-column dialog must carry the column's id both as a value and as an option of
        ' its column list.
        Dim change = client.Get("admin/Dialog/changeColumn.aspx?columnId=" & id)
        Assert.Contains("value=""" & id & """", change)
        Assert.Contains("<option value=""" & id & """>", change)
        Assert.Contains("<option value=""" & id & """>", client.Get("admin/Dialog/selectcolumn.aspx"))
    End Sub

    <Fact>
    Public Sub LinkColumnNeedsItsAddressAndIsEdited()
        Dim client = site.AdminClient()
        Dim name = "link" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Const Add = "admin/Column/linkcolumnadd.aspx?returnUrl=columnlist.aspx"
        Dim form = client.Get(Add)
        Dim values = New Dictionary(Of String, String) From {{"txtColumnCName", name}, {"txtColumnCode", name}, {"txtUrlAddress", ""}}
        ' An empty address is refused with a message, and the test checks for that message.
        Assert.Contains("链接地址不能为空。", client.PostBack(Add, Fields(form, values), "Button7"))
        ' The same form and values are posted again, now with an address, so that the link column
        ' is added.
        values("txtUrlAddress") = "http://127.0.0.1/a"
        client.PostBack(Add, Fields(form, values), "Button7")
        Dim id = ColumnId(name)
        ' A link column is stored with ColumnType 1. The single-page test looks its column up with
        ' ColumnType 2.
        Assert.Equal(1L, site.Scalar("SELECT ColumnType FROM tordevik_Columns WHERE ColumnId = @p0", id))

        Dim edit = "admin/Column/linkcolumnedit.aspx?columnId=" & id
        form = client.Get(edit)
        Assert.Contains("value=""http://127.0.0.1/a""", form)
        ' Only the address is changed; the test then reads the new address back from the row.
        client.PostBack(edit, Fields(form, New Dictionary(Of String, String) From {{"txtUrlAddress", "http://127.0.0.1/b"}}), "Button7")
        Assert.Equal("http://127.0.0.1/b", site.Scalar("SELECT UrlAddress FROM tordevik_Columns WHERE ColumnId = @p0", id))
        ' In the column list, a link column links to its own edit page, linkcolumnedit.aspx.
        Assert.Contains("linkcolumnedit.aspx?columnId=" & id & """>" & name & "</a>", client.Get("admin/Column/columnlist.aspx"))
    End Sub

    <Fact>
    Public Sub SingleColumnIsAddedAndEdited()
        Dim client = site.AdminClient()
        Dim name = "page" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Const Add = "admin/Column/singlecolumnadd.aspx?returnUrl=columnlist.aspx"
        Dim form = client.Get(Add)
        ' A single-page column is added with the HTML page name about.html, and the client must
        ' land on the message dialog.
        client.PostBack(Add, Fields(form, New Dictionary(Of String, String) From {{"txtColumnCName", name}, {"txtColumnCode", name}, {"txtColumnHtmlPageName", "about.html"}}), "Button3")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Dim id = ColumnId(name)
        Dim edit = "admin/Column/singlecolumnedit.aspx?columnId=" & id
        form = client.Get(edit)
        Assert.Contains("value=""about.html""", form)
        ' Only the name is changed. The row is then found by the new name and type 2, and it must
        ' still have about.html.
        client.PostBack(edit, Fields(form, New Dictionary(Of String, String) From {{"txtColumnCName", name & "x"}}), "Button3")
        Assert.Equal("about.html", site.Scalar("SELECT ColumnHtmlPageName FROM tordevik_Columns WHERE ColumnName = @p0 AND ColumnType = 2", name & "x"))
    End Sub

End Class
