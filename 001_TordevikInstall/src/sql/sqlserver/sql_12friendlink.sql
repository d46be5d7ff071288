-- Friend links: their classes, and the links of each class (LinkType 0 a text link, 1 an image link showing LogoUrl)
CREATE TABLE [tordevik_FriendLinkClasses] (
    [ClassId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ClassName] nvarchar(50) NOT NULL,
    [Comment] nvarchar(500) NOT NULL,
    [Creator] nvarchar(50) NOT NULL,
    [CreateDate] datetime NOT NULL DEFAULT (getdate())
)
GO
CREATE TABLE [tordevik_FriendLinks] (
    [LinkId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ClassId] int NOT NULL,
    [SiteName] nvarchar(100) NOT NULL,
    [SiteUrl] nvarchar(500) NOT NULL,
    [LogoUrl] nvarchar(500) NOT NULL,
    [LinkType] int NOT NULL,
    [ShowOrder] int NOT NULL
)
GO
