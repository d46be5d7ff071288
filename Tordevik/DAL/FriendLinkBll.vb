' Keeps friend-link classes in tordevik_FriendLinkClasses and their links in tordevik_FriendLinks,
' where a link points to its class by ClassId. Each method creates its own Data.Database and runs
' one parameterized statement or batch. ListClasses pages the classes with two queries: one counts
' every match and one returns a page numbered by ROW_NUMBER. Deleting a class removes its links
' first. SaveLink adds a link or updates one, depending on whether linkId is 0.
Namespace Tordevik.DAL

    ''' <summary>The friend-link classes (tordevik_FriendLinkClasses) and their links (tordevik_FriendLinks).</summary>
    Public Class FriendLinkBll

        ''' <summary>One page (from 1) of the classes whose name holds <paramref name="key"/>, newest first;
        ''' <paramref name="count"/> gets the number of them all.</summary>
        Public Function ListClasses(ByVal key As String, ByVal pageIndex As Integer, ByVal pageSize As Integer, ByRef count As Integer) As DataTable
            ' The count uses the same LIKE filter as the page query, so the total and the pages
            ' agree. Wrapping the key in % matches it anywhere in the name, and an empty key
            ' matches every non-NULL ClassName.
            count = CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_FriendLinkClasses WHERE ClassName LIKE @Key") _
                .AddInputParameter("Key", "%" & key & "%").ToScalar())
            ' Rows are numbered from 1 by ClassId descending, and the page keeps numbers Skip+1
            ' through Skip+PageSize. For example, pageIndex 3 and pageSize 10 give Skip 20 and
            ' rows 21 to 30. A pageIndex of 0 makes Skip negative and returns no rows.
            Return New Data.Database().CustomSql("SELECT ClassId, ClassName, Creator, CreateDate FROM (SELECT ClassId, ClassName, Creator, CreateDate, " &
                "ROW_NUMBER() OVER (ORDER BY ClassId DESC) AS RowNo FROM tordevik_FriendLinkClasses WHERE ClassName LIKE @Key) AS Paged WHERE RowNo > @Skip AND RowNo <= @Skip + @PageSize ORDER BY RowNo") _
                .AddInputParameter("Key", "%" & key & "%").AddInputParameter("Skip", (pageIndex - 1) * pageSize).AddInputParameter("PageSize", pageSize).ToDataTable()
        End Function

        ''' <summary>The class, or Nothing.</summary>
        Public Function GetClass(ByVal classId As Integer) As DataRow
            Return FirstRow(New Data.Database().CustomSql("SELECT * FROM tordevik_FriendLinkClasses WHERE ClassId = @ClassId").AddInputParameter("ClassId", classId))
        End Function

        ''' <summary>
        ''' Creator is set only here; UpdateClass never changes it.
        ''' </summary>
        Public Sub AddClass(ByVal className As String, ByVal comment As String, ByVal creator As String)
            Call New Data.Database().CustomSql("INSERT INTO tordevik_FriendLinkClasses (ClassName, Comment, Creator) VALUES (@ClassName, @Comment, @Creator)") _
                .AddInputParameter("ClassName", className).AddInputParameter("Comment", comment).AddInputParameter("Creator", creator).ExecuteNonQuery()
        End Sub

        Public Sub UpdateClass(ByVal classId As Integer, ByVal className As String, ByVal comment As String)
            ' Only the name and comment change, and Creator and CreateDate are kept.
            Call New Data.Database().CustomSql("UPDATE tordevik_FriendLinkClasses SET ClassName = @ClassName, Comment = @Comment WHERE ClassId = @ClassId") _
                .AddInputParameter("ClassName", className).AddInputParameter("Comment", comment).AddInputParameter("ClassId", classId).ExecuteNonQuery()
        End Sub

        ''' <summary>Deletes the class with its links.</summary>
        Public Sub DeleteClass(ByVal classId As Integer)
            ' The links go before their class in one batch, so no link keeps the id of a removed
            ' class.
            Call New Data.Database().CustomSql("DELETE FROM tordevik_FriendLinks WHERE ClassId = @ClassId; DELETE FROM tordevik_FriendLinkClasses WHERE ClassId = @ClassId") _
                .AddInputParameter("ClassId", classId).ExecuteNonQuery()
        End Sub

        ''' <summary>The class's links in their order.</summary>
        Public Function GetLinks(ByVal classId As Integer) As DataTable
            ' Links with the same ShowOrder keep the order of their LinkId.
            Return New Data.Database().CustomSql("SELECT * FROM tordevik_FriendLinks WHERE ClassId = @ClassId ORDER BY ShowOrder, LinkId").AddInputParameter("ClassId", classId).ToDataTable()
        End Function

        Public Sub DeleteLink(ByVal linkId As Integer)
            ' Only the link is deleted, and its class is left as it is.
            Call New Data.Database().CustomSql("DELETE FROM tordevik_FriendLinks WHERE LinkId = @LinkId").AddInputParameter("LinkId", linkId).ExecuteNonQuery()
        End Sub

        ''' <summary>The link, or Nothing.</summary>
        Public Function GetLink(ByVal linkId As Integer) As DataRow
            Return FirstRow(New Data.Database().CustomSql("SELECT * FROM tordevik_FriendLinks WHERE LinkId = @LinkId").AddInputParameter("LinkId", linkId))
        End Function

        ''' <summary>Adds a link to the class, or saves link <paramref name="linkId"/> when it is not 0.</summary>
        Public Sub SaveLink(ByVal linkId As Integer, ByVal classId As Integer, ByVal siteName As String, ByVal siteUrl As String, ByVal logoUrl As String, ByVal linkType As Integer, ByVal showOrder As Integer)
            ' Id 0 chooses the INSERT, which uses classId. The UPDATE never sets ClassId, so it
            ' can't move a link to another class. All seven parameters are added to either
            ' statement.
            Call New Data.Database().CustomSql(If(linkId = 0,
                "INSERT INTO tordevik_FriendLinks (ClassId, SiteName, SiteUrl, LogoUrl, LinkType, ShowOrder) VALUES (@ClassId, @SiteName, @SiteUrl, @LogoUrl, @LinkType, @ShowOrder)",
                "UPDATE tordevik_FriendLinks SET SiteName = @SiteName, SiteUrl = @SiteUrl, LogoUrl = @LogoUrl, LinkType = @LinkType, ShowOrder = @ShowOrder WHERE LinkId = @LinkId")) _
                .AddInputParameter("LinkId", linkId).AddInputParameter("ClassId", classId).AddInputParameter("SiteName", siteName).AddInputParameter("SiteUrl", siteUrl) _
                .AddInputParameter("LogoUrl", logoUrl).AddInputParameter("LinkType", linkType).AddInputParameter("ShowOrder", showOrder).ExecuteNonQuery()
        End Sub

    End Class

End Namespace
