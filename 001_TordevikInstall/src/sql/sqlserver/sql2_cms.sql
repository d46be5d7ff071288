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
-- CMS columns and special topics of the sites (counted on the admin desktop)
CREATE TABLE [tordevik_Columns] (
    [ColumnId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [SiteId] int NOT NULL,
    [ColumnName] nvarchar(100) NOT NULL,
    [ParentId] int NOT NULL DEFAULT 0,
    [ColumnType] int NOT NULL DEFAULT 0,
    [ColumnCode] nvarchar(50) NOT NULL DEFAULT N'',
    [ColumnAlias] nvarchar(100) NOT NULL DEFAULT N'',
    [ModelId] int NOT NULL DEFAULT 0,
    [IsEnable] bit NOT NULL DEFAULT 1,
    [ShowInNavigator] bit NOT NULL DEFAULT 1,
    [ShowOrder] int NOT NULL DEFAULT 0,
    [Introduction] nvarchar(1000) NOT NULL DEFAULT N'',
    [NaviPicture] nvarchar(256) NOT NULL DEFAULT N'',
    [NaviPosition] nvarchar(256) NOT NULL DEFAULT N'',
    [ContentPosition] nvarchar(256) NOT NULL DEFAULT N'',
    [MetaKeywords] nvarchar(256) NOT NULL DEFAULT N'',
    [MetaDescription] nvarchar(500) NOT NULL DEFAULT N'',
    [AllowContribute] bit NOT NULL DEFAULT 0,
    [AllowComment] bit NOT NULL DEFAULT 1,
    [AllowContent] bit NOT NULL DEFAULT 1,
    [IsListDynamicView] bit NOT NULL DEFAULT 1,
    [ListDynamicTempletPage] nvarchar(256) NOT NULL DEFAULT N'',
    [ListHtmlTempletPage] nvarchar(256) NOT NULL DEFAULT N'',
    [ColumnHtmlPageName] nvarchar(256) NOT NULL DEFAULT N'',
    [IsContentDynamicView] bit NOT NULL DEFAULT 1,
    [ContentDynamicTempletPage] nvarchar(256) NOT NULL DEFAULT N'',
    [ContentHtmlTempletPage] nvarchar(256) NOT NULL DEFAULT N'',
    [ContentHtmlPagePathRule] nvarchar(256) NOT NULL DEFAULT N'',
    [PurviewType] int NOT NULL DEFAULT 1,
    [UserGroups] nvarchar(500) NOT NULL DEFAULT N'',
    [VoteGroupId] int NOT NULL DEFAULT 0,
    [FieldClassId] int NOT NULL DEFAULT 0,
    [AwardScore] int NOT NULL DEFAULT 0,
    [SpendScore] int NOT NULL DEFAULT 0,
    [ScoreType] int NOT NULL DEFAULT 0,
    [ChargeMode] int NOT NULL DEFAULT 1,
    [ChargeHours] int NOT NULL DEFAULT 0,
    [ChargeTimes] int NOT NULL DEFAULT 0,
    [MinScore] int NOT NULL DEFAULT 0,
    [Percentage] decimal(18, 2) NOT NULL DEFAULT 0,
    [UrlAddress] nvarchar(256) NOT NULL DEFAULT N'',
    [ReleaseColumnPage] bit NOT NULL DEFAULT 0,
    [RelationColumns] nvarchar(1000) NOT NULL DEFAULT N'',
    [ReleaseSpecialPage] bit NOT NULL DEFAULT 0,
    [RelationSpecials] nvarchar(1000) NOT NULL DEFAULT N''
)
GO
CREATE TABLE [tordevik_Specials] (
    [SpecialId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [SiteId] int NOT NULL,
    [SpecialName] nvarchar(100) NOT NULL,
    [SpecialCode] nvarchar(50) NOT NULL DEFAULT N'',
    [IsLink] bit NOT NULL DEFAULT 0,
    [UrlAddress] nvarchar(256) NOT NULL DEFAULT N'',
    [IsEnable] bit NOT NULL DEFAULT 1,
    [ShowOrder] int NOT NULL DEFAULT 0,
    [Introduction] nvarchar(1000) NOT NULL DEFAULT N'',
    [NaviPicture] nvarchar(256) NOT NULL DEFAULT N'',
    [NaviPosition] nvarchar(256) NOT NULL DEFAULT N'',
    [MetaKeywords] nvarchar(256) NOT NULL DEFAULT N'',
    [MetaDescription] nvarchar(500) NOT NULL DEFAULT N'',
    [AllowComment] bit NOT NULL DEFAULT 1,
    [CommentRequireAudit] bit NOT NULL DEFAULT 0,
    [AllowContent] bit NOT NULL DEFAULT 1,
    [IsDynamicView] bit NOT NULL DEFAULT 1,
    [ListDynamicTempletPage] nvarchar(256) NOT NULL DEFAULT N'',
    [ListHtmlTempletPage] nvarchar(256) NOT NULL DEFAULT N'',
    [SpecialHtmlPageName] nvarchar(256) NOT NULL DEFAULT N'',
    [PurviewType] int NOT NULL DEFAULT 1,
    [UserGroups] nvarchar(500) NOT NULL DEFAULT N'',
    [VoteGroupId] int NOT NULL DEFAULT 0
)
GO
-- CMS column models: the content a column holds and the templates it starts with
CREATE TABLE [tordevik_Models] (
    [ModelId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ModelName] nvarchar(100) NOT NULL,
    [ListHtmlPage] nvarchar(256) NOT NULL,
    [ListDynamicPage] nvarchar(256) NOT NULL,
    [ContentHtmlPage] nvarchar(256) NOT NULL,
    [ContentDynamicPage] nvarchar(256) NOT NULL,
    [ReleaseContentHtmlPathRule] nvarchar(256) NOT NULL
)
GO
INSERT INTO [tordevik_Models] ([ModelName], [ListHtmlPage], [ListDynamicPage], [ContentHtmlPage], [ContentDynamicPage], [ReleaseContentHtmlPathRule])
VALUES (N'文章', N'list.tordevik', N'column.aspx', N'content.tordevik', N'news.aspx', N'{year}{month}{day}/{id}.html')
GO
-- CMS content of the special topics: the news articles each holds
CREATE TABLE [tordevik_SpecialContents] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [SpecialId] int NOT NULL,
    [NewsId] int NOT NULL
)
