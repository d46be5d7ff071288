-- Log: the users' log (what a user did, where: IsManage 1 the admin, 0 the front site, and with what result), read by the Log pages
CREATE TABLE [tordevik_UserLogs] (
    [LogId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [UserName] nvarchar(50) NOT NULL,
    [LogType] nvarchar(50) NOT NULL,
    [Title] nvarchar(100) NOT NULL,
    [Content] ntext NOT NULL,
    [IsManage] bit NOT NULL,
    [Result] bit NOT NULL,
    [Ip] nvarchar(64) NOT NULL,
    [LogDate] datetime NOT NULL DEFAULT (getdate())
)
GO
-- Log: the system log (LogType 1 information, 2 warning, 3 error; the page and address of the request), read by the Log pages
CREATE TABLE [tordevik_SystemLogs] (
    [LogId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [LogType] int NOT NULL,
    [LogTime] datetime NOT NULL DEFAULT (getdate()),
    [Url] nvarchar(512) NOT NULL,
    [Ip] nvarchar(64) NOT NULL,
    [Content] ntext NOT NULL
)
GO
