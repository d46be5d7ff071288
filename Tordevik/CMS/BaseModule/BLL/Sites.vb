' Creates sites and clears the site table. CreateSite serializes the release settings to XML and
' inserts them with the settings from WithSettings. The same batch reads back the new identity.
' WithSettings is the one list of settings parameters, which the UPDATE in the other part of this
' class also uses. Adding a site column means changing that list and both SQL statements together.
Namespace Tordevik.CMS.BaseModule.BLL

    ''' <summary>The sites (tordevik_Sites).</summary>
    Partial Public Class Sites

        ''' <summary>Deletes every site.</summary>
        Public Sub DeleteSite()
            ' Removes only the rows of tordevik_Sites. Unlike DeleteSite(siteId), it leaves
            ' columns and specials in place.
            Call New Data.Database().CustomSql("DELETE FROM tordevik_Sites").ExecuteNonQuery()
        End Sub

        ''' <summary>Stores a new site and returns it with its id.</summary>
        Public Function CreateSite(ByVal site As Entity.SiteInfo) As Entity.SiteInfo
            ' The release settings are stored as one XML string, written to this StringWriter and
            ' then bound as @ReleaseConfig.
            Dim releaseConfig As New StringWriter()
            Call New Xml.Serialization.XmlSerializer(GetType(Config.ReleaseConfigInfoCollection)).Serialize(releaseConfig, site.ReleaseConfigInfoCollection)
            ' SELECT SCOPE_IDENTITY() in the same batch returns the id the insert generated. CInt
            ' turns it into SiteId on the object the caller passed in.
            site.SiteId = CInt(WithSettings(New Data.Database().CustomSql(
                "INSERT INTO tordevik_Sites (SiteName, VirtualPath, PhysicalPath, AbsoluteUrl, IsAbsoluteUrl, IsDynamicView, TemplatePath, IndexTempatePage, DefaultHtmlPage, ColumnPathType, ColumnDefaultName, SpecialPathType, SpecialDefaultName, ReleaseConfig) " &
                "VALUES (@SiteName, @VirtualPath, @PhysicalPath, @AbsoluteUrl, @IsAbsoluteUrl, @IsDynamicView, @TemplatePath, @IndexTempatePage, @DefaultHtmlPage, @ColumnPathType, @ColumnDefaultName, @SpecialPathType, @SpecialDefaultName, @ReleaseConfig); SELECT SCOPE_IDENTITY()"), site) _
                .AddInputParameter("ReleaseConfig", releaseConfig.ToString()) _
                .ToScalar())
            ' Returns the same instance the caller passed in, now carrying its new id.
            Return site
        End Function

        ''' <summary>The command with the site's settings (all but its id and release settings) as parameters.</summary>
        Private Shared Function WithSettings(ByVal command As Data.CustomSqlBuilder, ByVal site As Entity.SiteInfo) As Data.CustomSqlBuilder
            ' Each parameter name must match an @name in both the INSERT and the UPDATE. SiteId
            ' and ReleaseConfig are left for each caller to add.
            Return command _
                .AddInputParameter("SiteName", site.SiteName) _
                .AddInputParameter("VirtualPath", site.VirtualPath) _
                .AddInputParameter("PhysicalPath", site.PhysicalPath) _
                .AddInputParameter("AbsoluteUrl", site.AbsoluteUrl) _
                .AddInputParameter("IsAbsoluteUrl", site.IsAbsoluteUrl) _
                .AddInputParameter("IsDynamicView", site.IsDynamicView) _
                .AddInputParameter("TemplatePath", site.TemplatePath) _
                .AddInputParameter("IndexTempatePage", site.IndexTempatePage) _
                .AddInputParameter("DefaultHtmlPage", site.DefaultHtmlPage) _
                .AddInputParameter("ColumnPathType", site.ColumnPathType) _
                .AddInputParameter("ColumnDefaultName", site.ColumnDefaultName) _
                .AddInputParameter("SpecialPathType", site.SpecialPathType) _
                .AddInputParameter("SpecialDefaultName", site.SpecialDefaultName)
        End Function

    End Class

End Namespace
