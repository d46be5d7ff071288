''' <summary>Point card types and point cards (admin/PointCard): listing, adding one or a batch, editing, locking, use for a user.</summary>
<Collection("site")>
Public Class PointCardTests

    ''' <summary>
    ''' Shared installed site from the "site" collection fixture, used for the admin client and
    ''' direct SQL checks.
    ''' </summary>
    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    <Fact>
    Public Sub CardTypeIsAddedListedEditedAndDeleted()
        Dim client = site.AdminClient()
        client.Get("admin/PointCard/addcardtype.aspx")
        ' The returned HTML is the type list reached by the redirect, so the new row can be
        ' checked directly.
        Dim list = client.PostBack("admin/PointCard/addcardtype.aspx", New Dictionary(Of String, String) From {{"txtName", "Gold"}, {"txtTips", "gold cards"}}, "btnSave")
        Assert.EndsWith("/admin/PointCard/cardtypelist.aspx", client.LastUrl)
        ' The row shows name, tips and creator, where the creator is the admin that made the type.
        Assert.Contains("<td>Gold</td><td>gold cards</td><td>" & site.AdminName & "</td>", list)
        ' The id is kept as a string so it can be added to URLs and passed as a SQL parameter.
        Dim id = site.Scalar("SELECT CardTypeId FROM tordevik_PointCardType WHERE CardTypeName = 'Gold'").ToString()

        Assert.Contains("value=""Gold""", client.Get("admin/PointCard/updatecardtype.aspx?id=" & id))
        client.PostBack("admin/PointCard/updatecardtype.aspx?id=" & id, New Dictionary(Of String, String) From {{"txtName", "Platinum"}, {"txtTips", "p"}}, "btnSave")
        Assert.EndsWith("/admin/PointCard/cardtypelist.aspx", client.LastUrl)
        Assert.Equal("Platinum", site.Scalar("SELECT CardTypeName FROM tordevik_PointCardType WHERE CardTypeId = @p0", id))

        list = client.Get("admin/PointCard/cardtypelist.aspx")
        ' Target gets the list page, the button name and the row text "Platinum", and yields the
        ' postback target passed as eventTarget.
        client.PostBack("admin/PointCard/cardtypelist.aspx", Nothing, eventTarget:=Target(list, "btnDel", "Platinum"))
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_PointCardType WHERE CardTypeId = @p0", id))
    End Sub

    <Fact>
    Public Sub CardTypeWithoutNameIsRefused()
        Dim client = site.AdminClient()
        client.Get("admin/PointCard/addcardtype.aspx")
        ' A name of only a space counts as empty: the error appears and the browser stays on the
        ' add page.
        Assert.Contains("类型名称不能为空", client.PostBack("admin/PointCard/addcardtype.aspx", New Dictionary(Of String, String) From {{"txtName", " "}}, "btnSave"))
        Assert.EndsWith("/admin/PointCard/addcardtype.aspx", client.LastUrl)
    End Sub

    ''' <summary>
    ''' Creates a card type and returns its id as the value of the matching option on the
    ''' single-card page. The name goes into the pattern unescaped, and if names repeat, the first
    ''' matching option wins. It ends with a Get of cardcreat.aspx, which serves as the page load
    ''' for the caller's following postback.
    ''' </summary>
    Private Shared Function CardType(client As SiteClient, name As String) As String
        client.Get("admin/PointCard/addcardtype.aspx")
        client.PostBack("admin/PointCard/addcardtype.aspx", New Dictionary(Of String, String) From {{"txtName", name}}, "btnSave")
        Return Regex.Match(client.Get("admin/PointCard/cardcreat.aspx"), "<option value=""(\d+)"">" & name & "<").Groups(1).Value
    End Function

    <Fact>
    Public Sub CardIsAddedListedEditedLockedAndDeleted()
        Dim client = site.AdminClient()
        Dim typeId = CardType(client, "Silver")
        ' The same dictionary is reused: first to create the card, again to trigger the duplicate
        ' check, then (changed) for the update.
        Dim fields As New Dictionary(Of String, String) From {
            {"drpCardType", typeId}, {"drpScoreType", "2"}, {"txtGuid", "CARD-001"}, {"txtPwd", "secret"}, {"txtMoney", "10"}, {"txtPoint", "100"},
            {"radBtnLstIsLock", "0"}, {"txtExpireDate", "2099-01-01"}}
        Dim list = client.PostBack("admin/PointCard/cardcreat.aspx", fields, "btnSave")
        Assert.EndsWith("/admin/PointCard/cardlist.aspx", client.LastUrl)
        ' Money is listed with two decimals (10 shows as 10.00), and points as a whole number.
        Assert.Matches("<td>CARD-001</td><td[^>]*>secret</td><td>\s*10.00\s*</td><td>100</td><td[^>]*>\s*Silver", list)
        Dim id = site.Scalar("SELECT CardId FROM tordevik_PointCard WHERE CardGuid = 'CARD-001' AND ScoreType = 2").ToString()

        client.Get("admin/PointCard/cardcreat.aspx")
        ' Posting the same serial again must be refused with the duplicate-serial message.
        Assert.Contains("点卡序号已经存在", client.PostBack("admin/PointCard/cardcreat.aspx", fields, "btnSave"))

        Assert.Contains("value=""secret""", client.Get("admin/PointCard/updatecard.aspx?id=" & id))
        ' The update post leaves txtGuid out and raises points from 100 to 250.
        fields.Remove("txtGuid")
        fields("txtPoint") = "250"
        client.PostBack("admin/PointCard/updatecard.aspx?id=" & id, fields, "btnSave")
        Assert.EndsWith("/admin/PointCard/cardlist.aspx", client.LastUrl)
        Assert.Equal(250L, site.Scalar("SELECT Point FROM tordevik_PointCard WHERE CardId = @p0", id))

        list = client.Get("admin/PointCard/cardlist.aspx")
        ' Takes the CheckBox1 input in the ctl02 row and ticks it for the lock action, then checks
        ' that this card's IsLock is set.
        Dim tick = Regex.Match(list, "name=""([^""]*\$ctl02\$CheckBox1)""").Groups(1).Value
        client.PostBack("admin/PointCard/cardlist.aspx", New Dictionary(Of String, String) From {{tick, "on"}}, eventTarget:=Target(list, "btnLock"))
        Assert.True(CBool(site.Scalar("SELECT IsLock FROM tordevik_PointCard WHERE CardId = @p0", id)))

        ' The export's response contains a comma-separated line, with money written plainly as 10
        ' rather than 10.00.
        Assert.Contains("CARD-001,secret,10,250", client.PostBack("admin/PointCard/cardlist.aspx", Nothing, "ButtonExport"))
        list = client.Get("admin/PointCard/cardlist.aspx")
        client.PostBack("admin/PointCard/cardlist.aspx", Nothing, eventTarget:=Target(list, "btnDel"))
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_PointCard WHERE CardId = @p0", id))
    End Sub

    <Fact>
    Public Sub BatchMakesNumberedCards()
        Dim client = site.AdminClient()
        Dim typeId = CardType(client, "Bronze")
        ' Batch settings: prefix B, suffix X, numbers from 9 for 3 cards, zero fill on, passwords
        ' of 8 characters. "someday" is not a date, so the first save must fail and create no
        ' cards.
        Dim fields As New Dictionary(Of String, String) From {
            {"drpCardType", typeId}, {"drpScoreType", "1"}, {"txtMoney", "5"}, {"txtPoint", "50"}, {"radBtnLstIsLock", "0"}, {"txtPwdCount", "8"},
            {"creatGuid", "radBtnGuidRule"}, {"txtPrefix", "B"}, {"txtSuffix", "X"}, {"txtInitialValue", "9"}, {"txtCardCount", "3"},
            {"radBtnIsFillBlankSpaceWithZero", "是"}, {"txtExpireDate", "someday"}}
        client.Get("admin/PointCard/cardcreatbatch.aspx")
        Assert.Contains("结束日期不是日期。", client.PostBack("admin/PointCard/cardcreatbatch.aspx", fields, "btnSave"))
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_PointCard WHERE CardTypeId = @p0", typeId))
        ' An empty expiry date is accepted.
        fields("txtExpireDate") = ""
        client.Get("admin/PointCard/cardcreatbatch.aspx")
        client.PostBack("admin/PointCard/cardcreatbatch.aspx", fields, "btnSave")
        Assert.EndsWith("/admin/PointCard/cardlist.aspx", client.LastUrl)
        ' Numbers 9, 10 and 11 with zero fill become 09, 10 and 11. Wrapped in B and X and sorted,
        ' they join to B09X,B10X,B11X. The length filter confirms the 8-character passwords.
        Assert.Equal("B09X,B10X,B11X", site.Scalar("SELECT group_concat(CardGuid) FROM (SELECT CardGuid FROM tordevik_PointCard WHERE CardTypeId = @p0 AND length(CardPassword) = 8 ORDER BY CardGuid)", typeId))
    End Sub

    <Fact>
    Public Sub CardIsUsedForAUserOnce()
        Dim client = site.AdminClient()
        Dim typeId = CardType(client, "Copper")
        client.PostBack("admin/PointCard/cardcreat.aspx", New Dictionary(Of String, String) From {
            {"drpCardType", typeId}, {"drpScoreType", "3"}, {"txtGuid", "USE-001"}, {"txtPwd", "pw"}, {"txtMoney", "1"}, {"txtPoint", "40"}, {"radBtnLstIsLock", "0"}}, "btnSave")
        Dim id = site.Scalar("SELECT CardId FROM tordevik_PointCard WHERE CardGuid = 'USE-001'").ToString()
        ' Packs two user columns into one number as ExtScore3 × 1000 + Score, so one comparison
        ' checks both.
        Dim before = CLng(site.Scalar("SELECT ExtScore3 * 1000 + Score FROM tordevik_Users WHERE UserName = @p0", site.AdminName))

        Dim fields As New Dictionary(Of String, String) From {{"txtCardGuid", "USE-001"}, {"txtCardPwd", "pw"}, {"txtUserName", site.AdminName}, {"txtReason", "card USE-001"}}
        Assert.Contains("value=""USE-001""", client.Get("admin/PointCard/usecard.aspx?id=" & id))
        Assert.Contains("充值成功。", client.PostBack("admin/PointCard/usecard.aspx?id=" & id, fields, "btnSave"))
        ' Expected rise 40040 = 40 × 1000 + 40: the 40 points of a score-type-3 card add 40 to
        ' ExtScore3 and 40 to Score.
        Assert.Equal(before + 40040L, site.Scalar("SELECT ExtScore3 * 1000 + Score FROM tordevik_Users WHERE UserName = @p0", site.AdminName))
        ' After use, the card is marked IsUse = 1 and records the user it was used for.
        Assert.Equal(site.AdminName, site.Scalar("SELECT UserName FROM tordevik_PointCard WHERE CardId = @p0 AND IsUse = 1", id))
        ' The score log entry is found by the reason text posted with the card.
        Assert.Equal(40L, site.Scalar("SELECT ScoreChanged FROM tordevik_ScoreLogs WHERE Reason = 'card USE-001' AND ScoreType = 3"))

        client.Get("admin/PointCard/usecard.aspx?id=" & id)
        ' Using the same card a second time must be refused.
        Assert.Contains("此卡已经使用。", client.PostBack("admin/PointCard/usecard.aspx?id=" & id, fields, "btnSave"))
        client.Get("admin/PointCard/usecard.aspx")
        fields("txtCardPwd") = "wrong"
        ' Without an id in the URL, a wrong password gives the wrong-number-or-password message.
        Assert.Contains("卡号或密码不正确。", client.PostBack("admin/PointCard/usecard.aspx", fields, "btnSave"))
    End Sub

    <Fact>
    Public Sub CardIsListedWhenItsTypeIsDeleted()
        Dim client = site.AdminClient()
        ' CardType runs while the dictionary is built, before PostBack. Its final Get of
        ' cardcreat.aspx therefore serves as this post's page load.
        client.PostBack("admin/PointCard/cardcreat.aspx", New Dictionary(Of String, String) From {
            {"drpCardType", CardType(client, "Gold")}, {"drpScoreType", "1"}, {"txtGuid", "GOLD-001"}, {"txtPwd", "pw"}, {"txtMoney", "1"}, {"txtPoint", "1"}, {"radBtnLstIsLock", "0"}}, "btnSave")
        Dim types = client.Get("admin/PointCard/cardtypelist.aspx")
        client.PostBack("admin/PointCard/cardtypelist.aspx", Nothing, eventTarget:=Target(types, "btnDel", "Gold"))
        ' The card must still be listed after its type has been deleted.
        Assert.Contains("<td>GOLD-001</td>", client.Get("admin/PointCard/cardlist.aspx"))
    End Sub

End Class
