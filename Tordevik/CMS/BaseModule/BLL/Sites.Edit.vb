' Reads, saves and deletes rows of tordevik_Sites through the Data.Database command builder.
' UpdateSite uses the same settings parameters as CreateSite, through the shared WithSettings, and
' adds only SiteId. It never touches the ReleaseConfig column, so release settings survive an
' update. GetSite fills every setting except ReleaseConfigInfoCollection, which it leaves Nothing.
' DeleteSite removes a site's columns and specials in the same batch as the site.
Namespace Tordevik.CMS.BaseModule.BLL

    Partial Public Class Sites

        ''' <summary>Every site (SiteId, SiteName, AbsoluteUrl, VirtualPath), by id.</summary>
        Public Function GetSites() As DataTable
            ' Ordered by SiteId, so the first row is the same site that GetSite(0) returns.
            Return New Data.Database().CustomSql("SELECT SiteId, SiteName, AbsoluteUrl, VirtualPath FROM tordevik_Sites ORDER BY SiteId").ToDataTable()
        End Function

        ''' <summary>The site, or Nothing when there is none; with <paramref name="siteId"/> 0, the first site.</summary>
        Public Function GetSite(ByVal siteId As Integer) As Entity.SiteInfo
            ' One query serves both cases. With siteId 3 it matches row 3. With siteId 0 it
            ' matches the lowest SiteId: for sites 2 and 5 that is site 2.
            Dim table As DataTable = New Data.Database().CustomSql("SELECT * FROM tordevik_Sites WHERE SiteId = @SiteId OR (@SiteId = 0 AND SiteId = (SELECT MIN(SiteId) FROM tordevik_Sites))") _
                .AddInputParameter("SiteId", siteId).ToDataTable()
            ' Returns Nothing when no row matches, for example an unknown id or an empty table
            ' with siteId 0.
            If table.Rows.Count = 0 Then Return Nothing
            Dim row As DataRow = table.Rows(0)
            ' ReleaseConfig is not read here, so the returned object's ReleaseConfigInfoCollection
            ' stays Nothing.
            Return New Entity.SiteInfo With {.SiteId = CInt(row("SiteId")), .SiteName = CStr(row("SiteName")), .VirtualPath = CStr(row("VirtualPath")),
                .PhysicalPath = CStr(row("PhysicalPath")), .AbsoluteUrl = CStr(row("AbsoluteUrl")), .IsAbsoluteUrl = CBool(row("IsAbsoluteUrl")),
                .IsDynamicView = CBool(row("IsDynamicView")), .TemplatePath = CStr(row("TemplatePath")), .IndexTempatePage = CStr(row("IndexTempatePage")),
                .DefaultHtmlPage = CStr(row("DefaultHtmlPage")), .ColumnPathType = CInt(row("ColumnPathType")), .ColumnDefaultName = CStr(row("ColumnDefaultName")),
                .SpecialPathType = CInt(row("SpecialPathType")), .SpecialDefaultName = CStr(row("SpecialDefaultName"))}
        End Function

        ''' <summary>Saves the site's settings (its release settings stay as they are).</summary>
        Public Sub UpdateSite(ByVal site As Entity.SiteInfo)
            ' WithSettings binds every settings parameter in the SET list. SiteId is added
            ' afterwards for the WHERE clause. ReleaseConfig is not in the SET list, so it keeps
            ' its stored value.
            Call WithSettings(New Data.Database().CustomSql(
                "UPDATE tordevik_Sites SET SiteName = @SiteName, VirtualPath = @VirtualPath, PhysicalPath = @PhysicalPath, AbsoluteUrl = @AbsoluteUrl, IsAbsoluteUrl = @IsAbsoluteUrl, " &
                "IsDynamicView = @IsDynamicView, TemplatePath = @TemplatePath, IndexTempatePage = @IndexTempatePage, DefaultHtmlPage = @DefaultHtmlPage, ColumnPathType = @ColumnPathType, " &
                "ColumnDefaultName = @ColumnDefaultName, SpecialPathType = @SpecialPathType, SpecialDefaultName = @SpecialDefaultName WHERE SiteId = @SiteId"), site) _
                .AddInputParameter("SiteId", site.SiteId) _
                .ExecuteNonQuery()
        End Sub

        ''' <summary>Deletes the site with its columns and special topics.</summary>
        Public Sub DeleteSite(ByVal siteId As Integer)
            ' Columns and specials are deleted before the site row, all in one command, keyed by
            ' the same @SiteId.
            Call New Data.Database().CustomSql("DELETE FROM tordevik_Columns WHERE SiteId = @SiteId; DELETE FROM tordevik_Specials WHERE SiteId = @SiteId; DELETE FROM tordevik_Sites WHERE SiteId = @SiteId") _
                .AddInputParameter("SiteId", siteId).ExecuteNonQuery()
        End Sub

    End Class

End Namespace
