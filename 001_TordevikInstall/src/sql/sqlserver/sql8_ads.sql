-- Ads: ad positions (PositionGuid the code that pages use), ads (AdsType 1 picture, 2 Flash, 3 code, 4 iframe, 5 text link; MediaUrl the picture, Flash or iframe; LinkText the tooltip or link text; Code the code or description) and the positions an ad shows in
CREATE TABLE [tordevik_AdsPosition] (
    [PositionId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [PositionGuid] nvarchar(50) NOT NULL UNIQUE,
    [PositionName] nvarchar(50) NOT NULL,
    [Width] int NOT NULL,
    [Height] int NOT NULL,
    [Comment] nvarchar(1000) NULL
)
GO
CREATE TABLE [tordevik_Ads] (
    [AdsId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AdsName] nvarchar(50) NOT NULL,
    [AdsType] int NOT NULL,
    [MediaUrl] nvarchar(500) NULL,
    [Width] nvarchar(10) NULL,
    [Height] nvarchar(10) NULL,
    [LinkUrl] nvarchar(500) NULL,
    [LinkTarget] nvarchar(10) NULL,
    [LinkText] nvarchar(500) NULL,
    [Code] ntext NULL,
    [EnableClickStat] bit NOT NULL,
    [StatViewCount] bit NOT NULL,
    [IsEnable] bit NOT NULL,
    [StartDate] datetime NULL,
    [ExpireDate] datetime NULL,
    [Price] decimal(18, 2) NOT NULL,
    [ShowOrder] int NOT NULL,
    [ViewCount] int NOT NULL DEFAULT 0,
    [ClickCount] int NOT NULL DEFAULT 0
)
GO
CREATE TABLE [tordevik_AdsInPosition] (
    [AdsId] int NOT NULL,
    [PositionGuid] nvarchar(50) NOT NULL
)
GO
-- AccessorieServer: the places attachments are kept (ServerUrl the virtual path, PhysicalPath the folder, ~/ for the site's own); one is the default
CREATE TABLE [tordevik_AccessorieServer] (
    [ServerId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ServerName] nvarchar(50) NOT NULL,
    [ServerUrl] nvarchar(256) NOT NULL,
    [PhysicalPath] nvarchar(256) NOT NULL,
    [IsDefault] bit NOT NULL
)
GO
