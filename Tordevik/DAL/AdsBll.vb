' Manages ad positions, ads and the link table between them, which joins on PositionGuid rather
' than PositionId. Because link rows hold the guid, SavePosition moves them when a position's guid
' changes, and both deletes remove link rows before the main row. At display time, ChooseAd picks
' one eligible ad of a position by weight and GetAdHtml builds its markup. Count then tallies
' views or clicks.
Namespace Tordevik.DAL

    ''' <summary>Ad positions (tordevik_AdsPosition), ads (tordevik_Ads) and the positions each ad shows in (tordevik_AdsInPosition).</summary>
    Public Class AdsBll

        ''' <summary>The positions whose name holds <paramref name="key"/>, with the number of their ads (AdCount).</summary>
        Public Function GetPositions(ByVal key As String) As DataTable
            ' The key is wrapped in %, so an empty key matches every non-null name.
            Return New Data.Database().CustomSql("SELECT p.*, (SELECT COUNT(*) FROM tordevik_AdsInPosition a WHERE a.PositionGuid = p.PositionGuid) AS AdCount FROM tordevik_AdsPosition p WHERE p.PositionName LIKE @Key ORDER BY p.PositionId DESC") _
                .AddInputParameter("Key", "%" & key & "%").ToDataTable()
        End Function

        Public Function GetPosition(ByVal positionId As Integer) As DataRow
            Return FirstRow(New Data.Database().CustomSql("SELECT * FROM tordevik_AdsPosition WHERE PositionId = @PositionId").AddInputParameter("PositionId", positionId))
        End Function

        Public Function PositionExists(ByVal guid As String) As Boolean
            Return CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_AdsPosition WHERE PositionGuid = @Guid").AddInputParameter("Guid", guid).ToScalar()) > 0
        End Function

        ''' <summary>Adds a position (<paramref name="positionId"/> 0) or updates it, its ads following a new code.</summary>
        Public Sub SavePosition(ByVal positionId As Integer, ByVal oldGuid As String, ByVal guid As String, ByVal name As String, ByVal width As Integer, ByVal height As Integer, ByVal comment As String)
            ' On update, the second statement moves link rows from @OldGuid to @Guid so the ads
            ' stay with the position; equal guids leave them unchanged. The INSERT ignores
            ' @PositionId and @OldGuid.
            Dim sql As String = If(positionId = 0, "INSERT INTO tordevik_AdsPosition (PositionGuid, PositionName, Width, Height, Comment) VALUES (@Guid, @Name, @Width, @Height, @Comment)",
                "UPDATE tordevik_AdsPosition SET PositionGuid = @Guid, PositionName = @Name, Width = @Width, Height = @Height, Comment = @Comment WHERE PositionId = @PositionId; UPDATE tordevik_AdsInPosition SET PositionGuid = @Guid WHERE PositionGuid = @OldGuid")
            Call New Data.Database().CustomSql(sql).AddInputParameter("Guid", guid).AddInputParameter("Name", name).AddInputParameter("Width", width) _
                .AddInputParameter("Height", height).AddInputParameter("Comment", comment).AddInputParameter("PositionId", positionId).AddInputParameter("OldGuid", oldGuid).ExecuteNonQuery()
        End Sub

        Public Sub DeletePosition(ByVal guid As String)
            ' Link rows go first in the same batch; the ads themselves are kept.
            Call New Data.Database().CustomSql("DELETE FROM tordevik_AdsInPosition WHERE PositionGuid = @Guid; DELETE FROM tordevik_AdsPosition WHERE PositionGuid = @Guid").AddInputParameter("Guid", guid).ExecuteNonQuery()
        End Sub

        ''' <summary>
        ''' The ads: enabled or not (<paramref name="isEnable"/> "1", "0" or all), whose name (<paramref name="searchType"/> 1)
        ''' or one of whose positions' names (2) holds <paramref name="key"/>, ending within a week (<paramref name="dateFilter"/> 1),
        ''' a month (2), already ended (3) or any (0).
        ''' </summary>
        Public Function GetAds(ByVal isEnable As String, ByVal searchType As Integer, ByVal key As String, ByVal dateFilter As Integer) As DataTable
            ' searchType 2 matches ads through the names of their positions; any other value
            ' searches AdsName.
            Dim sql As String = "SELECT * FROM tordevik_Ads WHERE " & If(searchType = 2, "AdsId IN (SELECT a.AdsId FROM tordevik_AdsInPosition a INNER JOIN tordevik_AdsPosition p ON p.PositionGuid = a.PositionGuid WHERE p.PositionName LIKE @Key)", "AdsName LIKE @Key")
            ' Any other isEnable value adds no filter, though the parameter is still bound, as
            ' False.
            If isEnable = "1" OrElse isEnable = "0" Then sql &= " AND IsEnable = @IsEnable"
            ' Example: dateFilter 1 keeps ads expiring between now and seven days on, and 2
            ' between now and thirty days on. Any other positive value except 3 also uses thirty
            ' days. Zero or less adds no date filter.
            If dateFilter = 3 Then
                sql &= " AND ExpireDate < @Now"
            ElseIf dateFilter > 0 Then
                sql &= " AND ExpireDate >= @Now AND ExpireDate < @Until"
            End If
            Return New Data.Database().CustomSql(sql & " ORDER BY AdsId DESC").AddInputParameter("Key", "%" & key & "%").AddInputParameter("IsEnable", isEnable = "1") _
                .AddInputParameter("Now", DateTime.Now).AddInputParameter("Until", DateTime.Now.AddDays(If(dateFilter = 1, 7, 30))).ToDataTable()
        End Function

        Public Function GetAd(ByVal adsId As Integer) As DataRow
            Return FirstRow(New Data.Database().CustomSql("SELECT * FROM tordevik_Ads WHERE AdsId = @AdsId").AddInputParameter("AdsId", adsId))
        End Function

        ''' <summary>The positions (PositionGuid, PositionName) of an ad.</summary>
        Public Function GetAdPositions(ByVal adsId As Integer) As DataTable
            Return New Data.Database().CustomSql("SELECT p.PositionGuid, p.PositionName FROM tordevik_AdsInPosition a INNER JOIN tordevik_AdsPosition p ON p.PositionGuid = a.PositionGuid WHERE a.AdsId = @AdsId") _
                .AddInputParameter("AdsId", adsId).ToDataTable()
        End Function

        ''' <summary>Adds an ad (<paramref name="adsId"/> 0) or updates it with <paramref name="values"/> (its columns), shown in the positions of the comma-separated <paramref name="positionGuids"/>.</summary>
        Public Sub SaveAd(ByVal adsId As Integer, ByVal values As IDictionary(Of String, Object), ByVal positionGuids As String)
            Dim db As New Data.Database()
            ' Each key of values is used both as a column name and as a parameter name. Example:
            ' keys AdsName and Width give "INSERT INTO tordevik_Ads (AdsName, Width) VALUES
            ' (@AdsName, @Width)". Both branches end with a SELECT of the ad's id, so ToScalar
            ' returns it either way.
            Dim sql As String = If(adsId = 0, "INSERT INTO tordevik_Ads (" & String.Join(", ", values.Keys) & ") VALUES (@" & String.Join(", @", values.Keys) & "); SELECT SCOPE_IDENTITY()",
                "UPDATE tordevik_Ads SET " & String.Join(", ", values.Keys.Select(Function(k) k & " = @" & k)) & " WHERE AdsId = @AdsId; SELECT @AdsId")
            Dim command As Data.CustomSqlBuilder = db.CustomSql(sql).AddInputParameter("AdsId", adsId)
            For Each value In values
                command.AddInputParameter(value.Key, value.Value)
            Next
            ' SCOPE_IDENTITY returns a decimal, so CInt turns it into the new id for the link rows
            ' below.
            adsId = CInt(command.ToScalar())
            ' The links are replaced as a whole. Empty entries are dropped and the rest trimmed,
            ' so "a, b,," links "a" and "b". An empty positionGuids leaves the ad in no position.
            db.CustomSql("DELETE FROM tordevik_AdsInPosition WHERE AdsId = @AdsId").AddInputParameter("AdsId", adsId).ExecuteNonQuery()
            For Each guid As String In positionGuids.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
                db.CustomSql("INSERT INTO tordevik_AdsInPosition (AdsId, PositionGuid) VALUES (@AdsId, @Guid)").AddInputParameter("AdsId", adsId).AddInputParameter("Guid", guid.Trim()).ExecuteNonQuery()
            Next
        End Sub

        Public Sub DeleteAd(ByVal adsId As Integer)
            ' Link rows are removed before the ad in one batch.
            Call New Data.Database().CustomSql("DELETE FROM tordevik_AdsInPosition WHERE AdsId = @AdsId; DELETE FROM tordevik_Ads WHERE AdsId = @AdsId").AddInputParameter("AdsId", adsId).ExecuteNonQuery()
        End Sub

        Public Sub SetEnable(ByVal adsId As Integer, ByVal isEnable As Boolean)
            Call New Data.Database().CustomSql("UPDATE tordevik_Ads SET IsEnable = @IsEnable WHERE AdsId = @AdsId").AddInputParameter("IsEnable", isEnable).AddInputParameter("AdsId", adsId).ExecuteNonQuery()
        End Sub

        ''' <summary>One of the enabled ads of a position that are in their time, chosen at random by weight (ShowOrder); Nothing if none.</summary>
        Public Function ChooseAd(ByVal positionGuid As String) As DataRow
            ' An ad is eligible when it is linked to the position, enabled, weighted above zero,
            ' already started or without a start date, and not yet expired or without an expiry.
            Dim ads As DataTable = New Data.Database().CustomSql("SELECT d.* FROM tordevik_Ads d INNER JOIN tordevik_AdsInPosition a ON a.AdsId = d.AdsId WHERE a.PositionGuid = @Guid AND d.IsEnable = 1 AND d.ShowOrder > 0 AND (d.StartDate IS NULL OR d.StartDate <= @Now) AND (d.ExpireDate IS NULL OR d.ExpireDate > @Now)") _
                .AddInputParameter("Guid", positionGuid).AddInputParameter("Now", DateTime.Now).ToDataTable()
            ' Example: weights 3 and 1 give a total of 4. A pick of 0 to 2 returns the first ad
            ' and 3 returns the second, odds of 3 to 1. With no rows, Next(0) returns 0 and the
            ' loop never runs, so Nothing is returned.
            Dim pick As Integer = New Random().Next(ads.Rows.Cast(Of DataRow)().Sum(Function(r) CInt(r("ShowOrder"))))
            For Each ad As DataRow In ads.Rows
                pick -= CInt(ad("ShowOrder"))
                If pick < 0 Then Return ad
            Next
            Return Nothing
        End Function

        ''' <summary>Counts a showing (<paramref name="column"/> ViewCount) or a click (ClickCount) of an ad.</summary>
        Public Sub Count(ByVal adsId As Integer, ByVal column As String)
            ' The SQL takes its column from two fixed strings. "ClickCount" adds a click, and any
            ' other value adds a view.
            Call New Data.Database().CustomSql("UPDATE tordevik_Ads SET " & If(column = "ClickCount", "ClickCount = ClickCount", "ViewCount = ViewCount") & " + 1 WHERE AdsId = @AdsId").AddInputParameter("AdsId", adsId).ExecuteNonQuery()
        End Sub

        ''' <summary>The HTML of an ad; its link goes through <paramref name="clickUrl"/> (the click count page, "?id=" and the ad's id follow) when it counts clicks.</summary>
        Public Function GetAdHtml(ByVal ad As DataRow, ByVal clickUrl As String) As String
            ' Reads a column as text, encoded for an HTML attribute value; every attribute below
            ' uses it.
            Dim e As Func(Of String, String) = Function(column) HttpUtility.HtmlAttributeEncode(Convert.ToString(ad(column)))
            Dim size As String = " width=""" & e("Width") & """ height=""" & e("Height") & """"
            ' Builds an unclosed <a> tag that each case finishes. With click counting on, clickUrl
            ' "click.aspx" and id 5 give href "click.aspx?id=5". The target attribute appears only
            ' when LinkTarget is not empty.
            Dim link As String = "<a href=""" & If(CBool(ad("EnableClickStat")), HttpUtility.HtmlAttributeEncode(clickUrl & "?id=" & ad("AdsId")), e("LinkUrl")) & """" & If(e("LinkTarget") = "", "", " target=""" & e("LinkTarget") & """")
            ' AdsType 1 is a linked image with LinkText as title and alt, 2 a Flash embed, 3 the
            ' stored Code as is, and 4 an iframe. Any other value gives a text link followed by
            ' the encoded Code; only type 1 and that case use the link.
            Select Case CInt(ad("AdsType"))
                Case 1
                    Return link & " title=""" & e("LinkText") & """><img src=""" & e("MediaUrl") & """" & size & " border=""0"" alt=""" & e("LinkText") & """ /></a>"
                Case 2
                    Return "<embed src=""" & e("MediaUrl") & """" & size & " type=""application/x-shockwave-flash"" wmode=""transparent""></embed>"
                Case 3
                    Return Convert.ToString(ad("Code"))
                Case 4
                    Return "<iframe src=""" & e("MediaUrl") & """" & size & " frameborder=""0"" scrolling=""no""></iframe>"
                Case Else
                    Return link & ">" & HttpUtility.HtmlEncode(Convert.ToString(ad("LinkText"))) & "</a> " & HttpUtility.HtmlEncode(Convert.ToString(ad("Code")))
            End Select
        End Function

    End Class

End Namespace
