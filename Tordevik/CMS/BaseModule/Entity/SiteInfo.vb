' Holds one site's settings, one property per tordevik_Sites column that GetSite reads, plus
' release settings stored as XML.
Namespace Tordevik.CMS.BaseModule.Entity

    Partial Public Class SiteInfo
        ''' <summary>
        ''' Zero on a new object until CreateSite sets the generated id.
        ''' </summary>
        Public Property SiteId As Integer
        Public Property SiteName As String
        Public Property VirtualPath As String
        Public Property PhysicalPath As String
        Public Property AbsoluteUrl As String
        Public Property IsAbsoluteUrl As Boolean
        Public Property IsDynamicView As Boolean
        Public Property TemplatePath As String
        Public Property IndexTempatePage As String
        Public Property DefaultHtmlPage As String
        Public Property ColumnPathType As Integer
        Public Property ColumnDefaultName As String
        Public Property SpecialPathType As Integer
        Public Property SpecialDefaultName As String
        ''' <summary>
        ''' GetSite leaves this Nothing. CreateSite serializes it into ReleaseConfig.
        ''' </summary>
        Public Property ReleaseConfigInfoCollection As Config.ReleaseConfigInfoCollection
    End Class

End Namespace
