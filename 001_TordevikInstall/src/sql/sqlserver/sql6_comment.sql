-- Comment: the comments on the articles (counted on the admin desktop) and their replies, and the comments' vote groups and items
CREATE TABLE [tordevik_Comments] (
    [CommentId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [NewsId] int NOT NULL,
    [ParentId] int NOT NULL DEFAULT 0,
    [UserName] nvarchar(50) NOT NULL DEFAULT N'',
    [Ip] nvarchar(50) NOT NULL DEFAULT N'',
    [Content] ntext NOT NULL,
    [Votes] int NOT NULL DEFAULT 0,
    [InputDate] datetime NOT NULL DEFAULT (getdate()),
    [IsWonderful] bit NOT NULL DEFAULT 0,
    [State] int NOT NULL DEFAULT 0
)
GO
CREATE TABLE [tordevik_CommentVoteGroups] (
    [GroupId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [GroupCode] nvarchar(50) NOT NULL,
    [GroupName] nvarchar(50) NOT NULL
)
GO
CREATE TABLE [tordevik_CommentVoteItems] (
    [ItemId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [GroupId] int NOT NULL,
    [ItemCode] nvarchar(50) NOT NULL,
    [ItemName] nvarchar(50) NOT NULL,
    [IsEnable] bit NOT NULL
)
GO
