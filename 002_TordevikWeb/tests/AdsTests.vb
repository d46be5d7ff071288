''' <summary>Ad positions and ads (admin/Advertisement), and their showing, view and click counts on the front (ads/).</summary>
<Collection("site")>
Public Class AdsTests

    ''' <summary>
    ''' Fixture of the "site" collection; each test builds its own admin or visitor client.
    ''' </summary>
    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    ''' <summary>
    ''' The guid given here is the position's code, which is later used as the ad's position and as
    ''' the id of the show script; width and height are 468 by 60.
    ''' </summary>
    Private Shared Function PositionFields(guid As String, name As String) As Dictionary(Of String, String)
        Return New Dictionary(Of String, String) From {{"txtGuid", guid}, {"txtName", name}, {"txtWidth", "468"}, {"txtHeight", "60"}, {"txtTips", "top"}}
    End Function

    <Fact>
    Public Sub PositionIsAddedListedEditedAndDeleted()
        Dim client = site.AdminClient()
        client.Get("admin/Advertisement/addadpostion.aspx?returnUrl=adpostionlist.aspx")
        Dim list = client.PostBack("admin/Advertisement/addadpostion.aspx", PositionFields("pos_a", "Banner A"), "btnSave")
        Assert.EndsWith("/admin/Advertisement/adpostionlist.aspx", client.LastUrl)
        Assert.Contains("Banner A", list)
        ' The id stays an object: it is turned into a string for URLs and passed as it is for @p0.
        Dim id = site.Scalar("SELECT PositionId FROM tordevik_AdsPosition WHERE PositionGuid = 'pos_a'")
        client.Get("admin/Advertisement/addadpostion.aspx")
        ' Posting the same guid pos_a on a freshly fetched add page must be refused with the
        ' guid-taken message.
        Assert.Contains("广告位编号已被占用。", client.PostBack("admin/Advertisement/addadpostion.aspx", PositionFields("pos_a", "Banner C"), "btnSave"))

        Dim edit = client.Get("admin/Advertisement/updateadpostion.aspx?id=" & id.ToString())
        Assert.Contains("value=""Banner A""", edit)
        client.PostBack("admin/Advertisement/updateadpostion.aspx?id=" & id.ToString(), PositionFields("pos_b", "Banner B"), "btnSave")
        Assert.EndsWith("/admin/Advertisement/adpostionlist.aspx", client.LastUrl)
        ' One query checks the new name, the new guid and the width together, so Banner B comes
        ' back only from a row that matches all three.
        Assert.Equal("Banner B", site.Scalar("SELECT PositionName FROM tordevik_AdsPosition WHERE PositionId = @p0 AND PositionGuid = 'pos_b' AND Width = 468", id))

        list = client.Get("admin/Advertisement/adpostionlist.aspx")
        client.PostBack("admin/Advertisement/adpostionlist.aspx", Nothing, eventTarget:=Target(list, "btnDel"))
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_AdsPosition WHERE PositionId = @p0", id))
    End Sub

    <Fact>
    Public Sub PositionWithoutNameIsRefused()
        Dim client = site.AdminClient()
        client.Get("admin/Advertisement/addadpostion.aspx")
        Dim html = client.PostBack("admin/Advertisement/addadpostion.aspx", PositionFields("pos_empty", ""), "btnSave")
        Assert.Contains("广告位名称不能为空", html)
        ' Zero rows with that guid shows that nothing was saved even though an error page was
        ' returned.
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_AdsPosition WHERE PositionGuid = 'pos_empty'"))
    End Sub

    ''' <summary>
    ''' The start and expire values put the current moment inside the ad's window, so show.aspx
    ''' serves it. The link points to a page of the site, which lets the click redirect be checked
    ''' by URL. valPosition takes the guid of a position.
    ''' </summary>
    Private Shared Function AdFields(name As String, positions As String) As Dictionary(Of String, String)
        Return New Dictionary(Of String, String) From {
            {"txtName", name}, {"TextBoxType1ImageUrl", "/images/ad.gif"}, {"TextBoxType1Width", "468"}, {"TextBoxType1Height", "60"},
            {"TextBoxType1LinkUrl", "/admin/login.aspx"}, {"RadioButtonListType1Target", "_blank"}, {"TextBoxType1Tooltip", "Go"},
            {"RadioButtonListType1EnableClickStat", "1"}, {"txtStartDate", "2020-01-01 00:00:00"}, {"txtExpireDate", "2099-01-01 00:00:00"},
            {"chkIsEnable", "on"}, {"CheckBoxStatViewCount", "on"}, {"txtPrice", "12.5"}, {"txtShowOrder", "1"}, {"valPosition", positions}}
    End Function

    <Fact>
    Public Sub AdIsAddedListedEditedShownAndCounted()
        Dim client = site.AdminClient()
        client.Get("admin/Advertisement/addadpostion.aspx")
        client.PostBack("admin/Advertisement/addadpostion.aspx", PositionFields("pos_ad", "Side"), "btnSave")

        client.Get("admin/Advertisement/addad.aspx")
        Dim fields = AdFields("Spring sale", "pos_ad")
        ' adstype is added only for the add form; the update below posts without it.
        fields("adstype") = "1"
        Dim list = client.PostBack("admin/Advertisement/addad.aspx", fields, "btnSave")
        Assert.EndsWith("/admin/Advertisement/adlist.aspx", client.LastUrl)
        ' The pattern ties the ad's name cell to the next cell, which shows the position name, so
        ' the ad was linked to pos_ad.
        Assert.Matches("Spring sale</td><td>\s*<span[^>]*>Side</span>", list)
        ' Filtering on AdsType 1 and Price 12.5 checks that these fields were stored, not only the
        ' name.
        Dim id = site.Scalar("SELECT AdsId FROM tordevik_Ads WHERE AdsName = 'Spring sale' AND AdsType = 1 AND Price = 12.5")

        Dim edit = client.Get("admin/Advertisement/updatead.aspx?id=" & id.ToString())
        Assert.Contains("value=""/images/ad.gif""", edit)
        Assert.Contains("value=""pos_ad""", edit)
        client.PostBack("admin/Advertisement/updatead.aspx?id=" & id.ToString(), AdFields("Summer sale", "pos_ad"), "btnSave")
        Assert.EndsWith("/admin/Advertisement/adlist.aspx", client.LastUrl)
        Assert.Equal("Summer sale", site.Scalar("SELECT AdsName FROM tordevik_Ads WHERE AdsId = @p0", id))

        ' Preview renders the image HTML, viewadhtml shows the same HTML encoded, and viewadjs
        ' shows an encoded script tag whose src is show.aspx for the position guid.
        Assert.Contains("<img src=""/images/ad.gif"" width=""468""", client.Get("admin/Advertisement/preview.aspx?id=" & id.ToString()))
        Assert.Contains("&lt;img src=&quot;/images/ad.gif&quot;", client.Get("admin/Dialog/viewadhtml.aspx?id=" & id.ToString()))
        Assert.Contains("/ads/show.aspx?id=pos_ad&quot;&gt;&lt;/script&gt;", client.Get("admin/Dialog/viewadjs.aspx?id=pos_ad"))
        ' A client without the admin login, loading the script as a visitor would.
        Dim script = New SiteClient().Get("ads/show.aspx?id=pos_ad")
        Assert.StartsWith("document.write(", script)
        Assert.Contains("clickcount.aspx?id=" & id.ToString(), script)
        Dim visitor As New SiteClient()
        visitor.Get("ads/viewcount.aspx?id=" & id.ToString())
        visitor.Get("ads/clickcount.aspx?id=" & id.ToString())
        Assert.EndsWith("/admin/login.aspx", visitor.LastUrl)
        ' Both counters are packed into one number: one view and one click on the new ad give 1 ×
        ' 10 + 1 = 11, whereas 10 would mean the click went uncounted.
        Assert.Equal(11L, site.Scalar("SELECT ViewCount * 10 + ClickCount FROM tordevik_Ads WHERE AdsId = @p0", id))

        list = client.Get("admin/Advertisement/adlist.aspx")
        ' btnNotEnable disables the ad, after which show.aspx writes no document.write for that
        ' position.
        client.PostBack("admin/Advertisement/adlist.aspx", Nothing, eventTarget:=Target(list, "btnNotEnable"))
        Assert.False(CBool(site.Scalar("SELECT IsEnable FROM tordevik_Ads WHERE AdsId = @p0", id)))
        Assert.DoesNotContain("document.write", New SiteClient().Get("ads/show.aspx?id=pos_ad"))
        ' The list is fetched again so that the delete aims at the page as it stands after
        ' disabling.
        list = client.Get("admin/Advertisement/adlist.aspx")
        client.PostBack("admin/Advertisement/adlist.aspx", Nothing, eventTarget:=Target(list, "btnDel"))
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_Ads WHERE AdsId = @p0", id))
    End Sub

    <Fact>
    Public Sub AdWithoutNameOrWithAMalformedDateIsRefused()
        Dim client = site.AdminClient()
        client.Get("admin/Advertisement/addad.aspx")
        ' The name and the positions are both empty; the page stays on addad.aspx and no row with
        ' an empty name appears.
        Dim fields = AdFields("", "")
        fields("adstype") = "1"
        Assert.Contains("广告名称不能为空", client.PostBack("admin/Advertisement/addad.aspx", fields, "btnSave"))
        Assert.EndsWith("/admin/Advertisement/addad.aspx", client.LastUrl)
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_Ads WHERE AdsName = ''"))
        fields = AdFields("Dateless sale", "")
        fields("adstype") = "1"
        ' Only the expire value is malformed, yet the error comes as one list item that names both
        ' dates.
        fields("txtExpireDate") = "not a date"
        Assert.Contains("<li>开始日期或结束日期不是日期。</li>", client.PostBack("admin/Advertisement/addad.aspx", fields, "btnSave"))
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_Ads WHERE AdsName = 'Dateless sale'"))
    End Sub

    <Fact>
    Public Sub AdDialogsShowTheirControls()
        Dim client = site.AdminClient()
        ' Each entry is a dialog page and a text expected in its HTML, separated by a bar.
        For Each dialog In {"creatflashadhtml|okButton", "creatpicadhtml|Button1", "creattextadhtml|Button1", "selectadhtmltype|<form",
                            "selectadmaster|ScriptManager1", "selectadpostion|ScriptManager1", "selectmorepostion|okButton"}
            Dim parts = dialog.Split("|"c)
            Dim html = client.Get("admin/Dialog/" & parts(0) & ".aspx")
            ' The status is checked first, so an error page that happened to contain the text
            ' would still fail.
            Assert.Equal(HttpStatusCode.OK, client.LastStatus)
            Assert.Contains(parts(1), html)
        Next
    End Sub

End Class
