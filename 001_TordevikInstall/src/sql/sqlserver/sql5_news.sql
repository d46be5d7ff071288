-- News: the articles of the columns (counted on the admin desktop; ChargeMode the edit form's least score, single or repeated charge,
-- RepeatMode its repeated charge's kind, in the form's order), their authors, sources, tags and properties
CREATE TABLE [tordevik_News] (
    [NewsId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ColumnId] int NOT NULL,
    [Title] nvarchar(200) NOT NULL,
    [SubTitle] nvarchar(200) NOT NULL DEFAULT N'',
    [NewsType] int NOT NULL DEFAULT 1,
    [OpenUrl] nvarchar(500) NOT NULL DEFAULT N'',
    [Author] nvarchar(50) NOT NULL DEFAULT N'',
    [Source] nvarchar(50) NOT NULL DEFAULT N'',
    [Tags] nvarchar(100) NOT NULL DEFAULT N'',
    [ImageUrl] nvarchar(500) NOT NULL DEFAULT N'',
    [Thumbnails] nvarchar(500) NOT NULL DEFAULT N'',
    [Intro] nvarchar(500) NOT NULL DEFAULT N'',
    [Content] ntext NOT NULL DEFAULT N'',
    [MetaKeywords] nvarchar(120) NOT NULL DEFAULT N'',
    [MetaDescription] nvarchar(500) NOT NULL DEFAULT N'',
    [ShowOrder] int NOT NULL DEFAULT 0,
    [State] int NOT NULL DEFAULT 3,
    [AllowComment] bit NOT NULL DEFAULT 1,
    [CommentRequireAudit] bit NOT NULL DEFAULT 0,
    [Properties] nvarchar(500) NOT NULL DEFAULT N'',
    [AllCount] int NOT NULL DEFAULT 0,
    [DayCount] int NOT NULL DEFAULT 0,
    [WeekCount] int NOT NULL DEFAULT 0,
    [MonthCount] int NOT NULL DEFAULT 0,
    [PurView] int NOT NULL DEFAULT 0,
    [ViewRoles] nvarchar(200) NOT NULL DEFAULT N'',
    [MinScoreType] int NOT NULL DEFAULT 1,
    [MinScore] int NOT NULL DEFAULT 0,
    [ChargeMode] int NOT NULL DEFAULT 0,
    [RepeatMode] int NOT NULL DEFAULT 0,
    [ChargeHours] int NOT NULL DEFAULT 0,
    [ChargeTimes] int NOT NULL DEFAULT 0,
    [ScoreType] int NOT NULL DEFAULT 1,
    [SpendScore] int NOT NULL DEFAULT 0,
    [IsDynamicView] bit NOT NULL DEFAULT 1,
    [DynamicTempletPage] nvarchar(256) NOT NULL DEFAULT N'',
    [HtmlTempletPage] nvarchar(256) NOT NULL DEFAULT N'',
    [CreateUser] nvarchar(50) NOT NULL DEFAULT N'',
    [LastEditUser] nvarchar(50) NOT NULL DEFAULT N'',
    [CreateDate] datetime NOT NULL DEFAULT (getdate())
)
GO
-- The values of the articles' custom fields (those of their column's field class, tordevik_CustomFields), a row a field
CREATE TABLE [tordevik_NewsFieldValues] (
    [ValueId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [NewsId] int NOT NULL,
    [FieldName] nvarchar(50) NOT NULL,
    [FieldValue] nvarchar(4000) NOT NULL
)
GO
CREATE TABLE [tordevik_NewsAuthors] (
    [AuthorId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AuthorName] nvarchar(50) NOT NULL,
    [UserName] nvarchar(50) NOT NULL DEFAULT N'',
    [Site] nvarchar(200) NOT NULL DEFAULT N'',
    [RealName] nvarchar(50) NOT NULL DEFAULT N'',
    [Tel] nvarchar(50) NOT NULL DEFAULT N'',
    [Mobile] nvarchar(50) NOT NULL DEFAULT N'',
    [Email] nvarchar(100) NOT NULL DEFAULT N'',
    [QQ] nvarchar(50) NOT NULL DEFAULT N'',
    [MSN] nvarchar(100) NOT NULL DEFAULT N'',
    [Remark] nvarchar(500) NOT NULL DEFAULT N''
)
GO
CREATE TABLE [tordevik_NewsSources] (
    [SourceId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [SourceName] nvarchar(100) NOT NULL
)
GO
CREATE TABLE [tordevik_NewsTags] (
    [TagId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Tag] nvarchar(50) NOT NULL,
    [ShowOrder] int NOT NULL DEFAULT 0
)
GO
CREATE TABLE [tordevik_NewsProperties] (
    [PropertyId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [PropertyName] nvarchar(50) NOT NULL,
    [Description] nvarchar(200) NOT NULL
)
GO
CREATE TABLE [tordevik_NewsUploadSettings] (
    [SettingId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ThumbnailWidth] int NOT NULL,
    [ThumbnailHeight] int NOT NULL,
    [EnableWaterMark] bit NOT NULL
)
GO
INSERT INTO [tordevik_NewsUploadSettings] ([ThumbnailWidth], [ThumbnailHeight], [EnableWaterMark]) VALUES (100, 68, 0)
GO
