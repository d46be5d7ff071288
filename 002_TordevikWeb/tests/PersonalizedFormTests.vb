''' <summary>The personalized forms (admin/PersonalizedForm): schemas, their fields and the data sent.</summary>
<Collection("site")>
Public Class PersonalizedFormTests

    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    ''' <summary>
    ''' Creates a schema through the add page and returns its id by reading the database, not the
    ''' page. The lookup is by table name, so each caller passes a table no other test uses
    ''' ("contact", "fields", "data", "boxes"). Like every postback here, it is preceded by a Get of
    ''' the same page.
    ''' </summary>
    Private Function AddSchema(client As SiteClient, name As String, table As String) As Integer
        client.Get("admin/PersonalizedForm/schemaadd.aspx")
        client.PostBack("admin/PersonalizedForm/schemaadd.aspx", New Dictionary(Of String, String) From {
            {"txtSchemaName", name}, {"txtTableName", table}, {"txtFormPath", "form.htm"}, {"txtFormSucessSchema", "ok.htm"}, {"txtFormFaultSchema", "fault.htm"}}, "btnSave")
        Return CInt(site.Scalar("SELECT SchemaId FROM tordevik_FormSchemas WHERE TableName = @p0", table))
    End Function

    <Fact>
    Public Sub SchemaIsAddedSearchedEditedAndDeleted()
        Dim client = site.AdminClient()
        client.Get("admin/PersonalizedForm/schemaadd.aspx")
        ' An empty schema name must be refused with the page's validation text, even though every
        ' other field is filled in.
        Assert.Contains("请输入正确的表单名称", client.PostBack("admin/PersonalizedForm/schemaadd.aspx", New Dictionary(Of String, String) From {
            {"txtSchemaName", ""}, {"txtTableName", "nameless"}, {"txtFormPath", "form.htm"}, {"txtFormSucessSchema", "ok.htm"}, {"txtFormFaultSchema", "fault.htm"}}, "btnSave"))
        Dim id = AddSchema(client, "Contact us", "contact")
        ' PostBack follows the redirect, so LastUrl shows where a successful save lands.
        Assert.EndsWith("/admin/PersonalizedForm/schemalist.aspx", client.LastUrl)
        client.Get("admin/PersonalizedForm/schemalist.aspx")
        Dim found = client.PostBack("admin/PersonalizedForm/schemalist.aspx", New Dictionary(Of String, String) From {{"txtSearch", "Contact"}}, "btnSearch")
        Assert.Contains(">Contact us</span>", found)
        ' The search result must link to the field list of exactly the schema just created.
        Assert.Contains("href=""itemlist.aspx?schemaId=" & id & """", found)

        Dim edit = "admin/PersonalizedForm/schemaedit.aspx?schemaId=" & id
        Assert.Contains("value=""Contact us""", client.Get(edit))
        ' Only the name and the permission drop-down are posted. The two reads after it check both
        ' columns, with integer results compared as Long (1L).
        client.PostBack(edit, New Dictionary(Of String, String) From {{"txtSchemaName", "Write to us"}, {"dropPurviewType", "1"}}, "btnSave")
        Assert.Equal("Write to us", site.Scalar("SELECT SchemaName FROM tordevik_FormSchemas WHERE SchemaId = @p0", id))
        Assert.Equal(1L, site.Scalar("SELECT PurviewType FROM tordevik_FormSchemas WHERE SchemaId = @p0", id))

        Dim link = client.Get("admin/Dialog/getformlink.aspx?schemaId=" & id)
        Assert.Contains("Write to us", link)
        ' The link dialog combines SiteClient.BaseUrl with the form path "form.htm" that AddSchema
        ' set.
        Assert.Contains("value=""" & SiteClient.BaseUrl & "form.htm""", link)
        Assert.Contains("value=""Write to us""", client.Get("admin/Dialog/sendform.aspx?schemaId=" & id))

        Dim list = client.Get("admin/PersonalizedForm/schemalist.aspx")
        ' The lazy [\s\S]*? stops at the first delBtn after the row's name span, so it takes that
        ' row's button and not a later one. &#39; is the encoded apostrophe around the postback
        ' target, and group 1 is its control name.
        Dim delete = Regex.Match(list, ">Write to us</span>[\s\S]*?__doPostBack\(&#39;([^&]+delBtn)&#39;").Groups(1).Value
        ' A postback with no fields and only an event target acts as a click on that delete link.
        client.PostBack("admin/PersonalizedForm/schemalist.aspx", Nothing, eventTarget:=delete)
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_FormSchemas WHERE SchemaId = @p0", id))
    End Sub

    ''' <summary>A schema with a text field "email" and a list field "topic" (Sales, Support).</summary>
    Private Function AddSchemaWithFields(client As SiteClient, table As String) As Integer
        Dim id = AddSchema(client, "Form " & table, table)
        Dim add = "admin/PersonalizedForm/itemadd.aspx?schemaId=" & id
        client.Get(add)
        ' The three checkFieldProperty boxes are ticked with values 0, 1 and 2. The data test's
        ' error for a missing E-mail shows that this field ends up mandatory.
        client.PostBack(add, New Dictionary(Of String, String) From {{"txtFieldLabel", "E-mail"}, {"txtFieldName", "email"}, {"txtSequence", "1"}, {"dplControl", "SingleLineText"},
            {"checkFieldProperty$0", "0"}, {"checkFieldProperty$1", "1"}, {"checkFieldProperty$2", "2"}}, "btnSave")
        Assert.EndsWith("/admin/PersonalizedForm/itemlist.aspx?schemaId=" & id, client.LastUrl)
        client.Get(add)
        ' btnSet with txtNum 2 makes the page render two option rows. Their input names carry
        ' generated container prefixes, so they are read back from the response rather than
        ' written by hand.
        Dim rows = client.PostBack(add, New Dictionary(Of String, String) From {{"txtFieldLabel", "Topic"}, {"txtFieldName", "topic"}, {"txtSequence", "2"}, {"dplControl", "DropDownList"}, {"txtNum", "2"}}, "btnSet")
        Dim titles = Regex.Matches(rows, "name=""([^""]+\$txtTitle)""").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToList()
        ' Titles are posted in the order they were found. The field test then expects Options
        ' "1|Sales" and "2|Support", numbered by that position.
        client.PostBack(add, New Dictionary(Of String, String) From {{titles(0), "Sales"}, {titles(1), "Support"}, {"checkFieldProperty$0", "0"}}, "btnSave")
        Return id
    End Function

    <Fact>
    Public Sub FieldsAreAddedListedEditedAndDeleted()
        Dim client = site.AdminClient()
        Dim id = AddSchemaWithFields(client, "fields")
        Dim list = client.Get("admin/PersonalizedForm/itemlist.aspx?schemaId=" & id)
        ' Email must be listed before topic, matching sequences 1 and 2.
        Assert.Matches(">email</span>[\s\S]*>topic</span>", list)
        Assert.Contains("itemedit.aspx?schemaId=" & id & "&fieldName=email", list)

        Dim edit = "admin/PersonalizedForm/itemedit.aspx?schemaId=" & id & "&fieldName=topic"
        Assert.Contains("value=""Support""", client.Get(edit))
        client.PostBack(edit, New Dictionary(Of String, String) From {{"txtFieldLabel", "Subject"}}, "btnSave")
        Assert.Equal("Subject", site.Scalar("SELECT FieldLabel FROM tordevik_FormFields WHERE SchemaId = @p0 AND FieldName = 'topic'", id))
        ' Options are stored one per line as value|text, joined with a bare line feed.
        Assert.Equal("1|Sales" & vbLf & "2|Support", site.Scalar("SELECT Options FROM tordevik_FormFields WHERE SchemaId = @p0 AND FieldName = 'topic'", id))

        Dim delete = Regex.Match(client.Get("admin/PersonalizedForm/itemlist.aspx?schemaId=" & id), ">email</span>[\s\S]*?__doPostBack\(&#39;([^&]+delBtn)&#39;").Groups(1).Value
        client.PostBack("admin/PersonalizedForm/itemlist.aspx?schemaId=" & id, Nothing, eventTarget:=delete)
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_FormFields WHERE SchemaId = @p0 AND FieldName = 'email'", id))
    End Sub

    <Fact>
    Public Sub DataIsAddedListedViewedEditedDeletedAndCleared()
        Dim client = site.AdminClient()
        Dim id = AddSchemaWithFields(client, "data")
        Dim add = "admin/PersonalizedForm/dataadd.aspx?schemaId=" & id
        Dim form = client.Get(add)
        Assert.Contains("<option value=""2"">Support</option>", form)
        ' Data inputs are named "f_" plus the field name. Leaving f_email out must give the
        ' required message, which uses the field label "E-mail".
        Assert.Contains("E-mail不能为空。", client.PostBack(add, New Dictionary(Of String, String) From {{"f_topic", "2"}}, "btnSave"))
        client.Get(add)
        client.PostBack(add, New Dictionary(Of String, String) From {{"f_email", "ann@example.org"}, {"f_topic", "2"}}, "btnSave")
        Assert.EndsWith("/admin/PersonalizedForm/datalist.aspx?schemaId=" & id, client.LastUrl)
        ' The schema has exactly one data row at this point, so Scalar reads its id.
        Dim dataId = CInt(site.Scalar("SELECT Id FROM tordevik_FormData WHERE SchemaId = @p0", id))
        Dim list = client.Get("admin/PersonalizedForm/datalist.aspx?schemaId=" & id)
        Assert.Contains("<td>ann@example.org</td>", list)
        Assert.Contains("ann@example.org", client.Get("admin/PersonalizedForm/datainfo.aspx?schemaId=" & id & "&id=" & dataId))

        Dim edit = "admin/PersonalizedForm/dataedit.aspx?schemaId=" & id & "&id=" & dataId
        ' The edit page must preselect the stored topic value 2.
        Assert.Contains("<option value=""2"" selected=""selected"">Support</option>", client.Get(edit))
        client.PostBack(edit, New Dictionary(Of String, String) From {{"f_email", "bob@example.org"}, {"f_topic", "1"}}, "btnSave")
        Assert.Equal("bob@example.org", site.Scalar("SELECT FieldValue FROM tordevik_FormDataValues WHERE DataId = @p0 AND FieldName = 'email'", dataId))

        ' This deletion runs through the delete query parameter on a plain Get, not through a
        ' postback.
        client.Get("admin/PersonalizedForm/datalist.aspx?schemaId=" & id & "&delete=" & dataId)
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_FormData WHERE SchemaId = @p0", id))
        client.Get(add)
        ' A fresh row, with only the email set, gives Clear something to remove.
        client.PostBack(add, New Dictionary(Of String, String) From {{"f_email", "cy@example.org"}}, "btnSave")
        Dim clear = Regex.Match(client.Get("admin/PersonalizedForm/datalist.aspx?schemaId=" & id), "__doPostBack\(&#39;([^&]+linkBtnClear)&#39;").Groups(1).Value
        client.PostBack("admin/PersonalizedForm/datalist.aspx?schemaId=" & id, Nothing, eventTarget:=clear)
        ' The join counts the value rows of this schema's data, checking that Clear removed the
        ' values and not only the data rows.
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_FormDataValues v INNER JOIN tordevik_FormData d ON d.Id = v.DataId WHERE d.SchemaId = @p0", id))
    End Sub

    <Fact>
    Public Sub EditKeepsTheDefaultInTheControlsOwnBox()
        Dim client = site.AdminClient()
        Dim id = AddSchema(client, "Form boxes", "boxes")
        Dim add = "admin/PersonalizedForm/itemadd.aspx?schemaId=" & id
        ' Each entry holds a field name (also its first label), a control type, and the input that
        ' control uses for its default. Both get "yes" in their own box.
        For Each field In {({"agree", "CheckBox", "txtChkValue"}), ({"note", "MultiLineText", "txtMultiLine"})}
            client.Get(add)
            client.PostBack(add, New Dictionary(Of String, String) From {{"txtFieldLabel", field(0)}, {"txtFieldName", field(0)}, {"txtSequence", "1"}, {"dplControl", field(1)},
                {field(2), "yes"}, {"txtChkTitle", "I agree"}, {"checkBox", "on"}}, "btnSave")
            Dim edit = "admin/PersonalizedForm/itemedit.aspx?schemaId=" & id & "&fieldName=" & field(0)
            ' Fields receives the fetched edit page plus the one new label. The query then finds
            ' the row only if the label changed and DefaultValue is still "yes".
            client.PostBack(edit, Fields(client.Get(edit), New Dictionary(Of String, String) From {{"txtFieldLabel", "Label " & field(0)}}), "btnSave")
            Assert.Equal("yes", site.Scalar("SELECT DefaultValue FROM tordevik_FormFields WHERE SchemaId = @p0 AND FieldName = @p1 AND FieldLabel = @p2", id, field(0), "Label " & field(0)))
        Next
        Assert.Contains("value=""yes"" checked=""checked"" />I agree</label>", client.Get("admin/PersonalizedForm/dataadd.aspx?schemaId=" & id))
    End Sub

End Class
