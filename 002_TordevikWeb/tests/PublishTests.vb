''' <summary>Publishing (admin/ReleaseSettings, admin/Publish): a column's release settings and the static pages made from templates.</summary>
<Collection("site")>
Public Class PublishTests

    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    ''' <summary>
    ''' The 6-character random name serves as both the column name and its code. The form is loaded,
    ''' merged with those fields by Fields, and posted with Button3. The new id is then read back by
    ''' name.
    ''' </summary>
    Private Function AddColumn(client As SiteClient) As Integer
        Dim name = "rel" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Const Add = "admin/Column/singlecolumnadd.aspx"
        client.PostBack(Add, Fields(client.Get(Add), New Dictionary(Of String, String) From {{"txtColumnCName", name}, {"txtColumnCode", name}}), "Button3")
        Return CInt(site.Scalar("SELECT ColumnId FROM tordevik_Columns WHERE ColumnName = @p0", name))
    End Function

    <Fact>
    Public Sub ColumnReleaseSettingsAreListedAndSaved()
        Dim client = site.AdminClient()
        Dim id = AddColumn(client)
        Assert.Contains("settings.aspx?columnId=" & id & """>", client.Get("admin/ReleaseSettings/list.aspx"))
        Dim settings = "admin/ReleaseSettings/settings.aspx?columnId=" & id
        Dim form = client.Get(settings)
        ' The relation field is set to the column's own id, which is stored as text in
        ' RelationColumns. ReleaseSpecialPage is not among the changes, so it keeps the form's
        ' value, and the assertions expect that to be false.
        client.PostBack(settings, Fields(form, New Dictionary(Of String, String) From {{"CheckBoxReleaseColumnPage", "on"}, {"HiddenFieldRelationColumns", id.ToString()}}), "ButtonSubmit")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Assert.True(CBool(site.Scalar("SELECT ReleaseColumnPage FROM tordevik_Columns WHERE ColumnId = @p0", id)))
        Assert.False(CBool(site.Scalar("SELECT ReleaseSpecialPage FROM tordevik_Columns WHERE ColumnId = @p0", id)))
        Assert.Equal(id.ToString(), site.Scalar("SELECT RelationColumns FROM tordevik_Columns WHERE ColumnId = @p0", id))
        ' An unknown column id redirects to the message dialog with the error in the query string.
        ' UrlDecode makes that text comparable.
        client.Get("admin/ReleaseSettings/settings.aspx?columnId=0")
        Assert.Contains("栏目不存在。", WebUtility.UrlDecode(client.LastUrl))
    End Sub

    <Fact>
    Public Sub PublishPagesOfferTheColumnsAndSpecials()
        Dim client = site.AdminClient()
        Dim id = AddColumn(client)
        Dim name = CStr(site.Scalar("SELECT ColumnName FROM tordevik_Columns WHERE ColumnId = @p0", id))
        ' The index page has no column choice, so only its status is checked.
        client.Get("admin/Publish/releaseIndexPage.aspx")
        Assert.Equal(HttpStatusCode.OK, client.LastStatus)
        Assert.Contains("<option value=""" & id & """>" & name & "</option>", client.Get("admin/Publish/releaseColumnPage.aspx"))
        Assert.Contains("<option value=""" & id & """>" & name & "</option>", client.Get("admin/Publish/releaseContentPage.aspx"))
        Const Add = "admin/Special/speciallink_add.aspx"
        ' The special link reuses the column's name, so the same name can be looked for in the
        ' special page's drop-down. The URL field is filled as well.
        client.PostBack(Add, Fields(client.Get(Add), New Dictionary(Of String, String) From {{"txtSpecialName", name}, {"txtSpecialCode", name}, {"txtUrlAddress", "http://127.0.0.1/"}}), "btnSave")
        Dim specialId = site.Scalar("SELECT SpecialId FROM tordevik_Specials WHERE SpecialName = @p0", name)
        Assert.Contains("<option value=""" & specialId.ToString() & """>" & name & "</option>", client.Get("admin/Publish/releaseSpecialPage.aspx"))
    End Sub

End Class
