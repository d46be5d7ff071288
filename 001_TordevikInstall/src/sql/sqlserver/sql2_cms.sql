-- CMS base: sites
CREATE TABLE [tordevik_Sites] (
    [SiteId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [SiteName] nvarchar(100) NOT NULL,
    [VirtualPath] nvarchar(256) NOT NULL,
    [PhysicalPath] nvarchar(256) NOT NULL,
    [AbsoluteUrl] nvarchar(256) NOT NULL,
    [IsAbsoluteUrl] bit NOT NULL,
    [IsDynamicView] bit NOT NULL,
    [TemplatePath] nvarchar(256) NOT NULL,
    [IndexTempatePage] nvarchar(100) NOT NULL,
    [DefaultHtmlPage] nvarchar(100) NOT NULL,
    [ColumnPathType] int NOT NULL,
    [ColumnDefaultName] nvarchar(100) NOT NULL,
    [SpecialPathType] int NOT NULL,
    [SpecialDefaultName] nvarchar(100) NOT NULL,
    [ReleaseConfig] ntext NOT NULL
)
GO
