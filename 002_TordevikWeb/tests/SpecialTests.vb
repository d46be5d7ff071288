''' <summary>The special topics (admin/Special): list, add (holding content, or a link) and edit.</summary>
<Collection("site")>
Public Class SpecialTests

    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    <Fact>
    Public Sub ContentSpecialNeedsItsTemplateAndIsListedAndEdited()
        Dim client = site.AdminClient()
        Dim name = "sp" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Const Add = "admin/Special/special_add.aspx?returnUrl=speciallist.aspx"
        Dim form = client.Get(Add)
        Dim fields = New Dictionary(Of String, String) From {{"txtSpecialName", name}, {"txtSpecialCode", name}, {"txtSpecialHtmlPageName", "index.html"}}
        Assert.Contains("专题页模板不能为空。", client.PostBack(Add, ColumnTests.Browser(form, fields), "btnSave"))
        fields("txtListHtmlTempletPage") = "special.tordevik"
        client.PostBack(Add, ColumnTests.Browser(form, fields), "btnSave")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Dim id = CInt(site.Scalar("SELECT SpecialId FROM tordevik_Specials WHERE SpecialName = @p0", name))
        Assert.Contains("updatespecial.aspx?specialId=" & id & """>" & name & "</a>", client.Get("admin/Special/speciallist.aspx"))

        Dim edit = "admin/Special/updatespecial.aspx?specialId=" & id
        form = client.Get(edit)
        Assert.Contains("value=""special.tordevik""", form)
        client.PostBack(edit, ColumnTests.Browser(form, New Dictionary(Of String, String) From {{"txtSpecialName", name & "x"}}), "btnSave")
        Assert.Equal(name & "x", site.Scalar("SELECT SpecialName FROM tordevik_Specials WHERE SpecialId = @p0", id))
        Assert.Equal("index.html", site.Scalar("SELECT SpecialHtmlPageName FROM tordevik_Specials WHERE SpecialId = @p0", id))
    End Sub

    <Fact>
    Public Sub LinkSpecialIsAdded()
        Dim client = site.AdminClient()
        Dim name = "sl" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Const Add = "admin/Special/speciallink_add.aspx?returnUrl=speciallist.aspx"
        Dim form = client.Get(Add)
        client.PostBack(Add, ColumnTests.Browser(form, New Dictionary(Of String, String) From {{"txtSpecialName", name}, {"txtSpecialCode", name}, {"txtUrlAddress", "http://127.0.0.1/s"}}), "btnSave")
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Assert.Equal("http://127.0.0.1/s", site.Scalar("SELECT UrlAddress FROM tordevik_Specials WHERE SpecialName = @p0 AND IsLink = 1", name))
    End Sub

End Class
