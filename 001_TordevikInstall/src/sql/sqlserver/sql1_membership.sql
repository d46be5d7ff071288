-- Membership: users, roles and the users in each role
CREATE TABLE [tordevik_Users] (
    [UserId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [UserName] nvarchar(50) NOT NULL UNIQUE,
    [Password] nvarchar(256) NOT NULL,
    [PasswordSalt] nvarchar(32) NOT NULL,
    [PasswordFormat] nvarchar(32) NOT NULL,
    [Email] nvarchar(256) NOT NULL,
    [PasswordQuestion] nvarchar(256) NOT NULL,
    [PasswordAnswer] nvarchar(256) NOT NULL,
    [IsApproved] bit NOT NULL,
    [CreateDate] datetime NOT NULL DEFAULT (getdate()),
    [LastLoginDate] datetime NOT NULL DEFAULT (getdate()),
    [LastLoginIp] nvarchar(64) NOT NULL,
    [IsLockedOut] bit NOT NULL DEFAULT (0),
    [FailedPasswordAttemptCount] int NOT NULL DEFAULT (0),
    [FailedPasswordAttemptWindowStart] datetime NOT NULL DEFAULT (getdate()),
    [SafeEmail] nvarchar(256) NOT NULL DEFAULT (N''),
    [Nickname] nvarchar(256) NOT NULL DEFAULT (N''),
    [RealName] nvarchar(256) NOT NULL DEFAULT (N''),
    [IDCard] nvarchar(256) NOT NULL DEFAULT (N''),
    [Hobbies] nvarchar(256) NOT NULL DEFAULT (N''),
    [Education] nvarchar(256) NOT NULL DEFAULT (N''),
    [LastSchool] nvarchar(256) NOT NULL DEFAULT (N''),
    [PoliticalParties] nvarchar(256) NOT NULL DEFAULT (N''),
    [Job] nvarchar(256) NOT NULL DEFAULT (N''),
    [Nation] nvarchar(256) NOT NULL DEFAULT (N''),
    [NativePlace] nvarchar(256) NOT NULL DEFAULT (N''),
    [BirthDate] nvarchar(256) NOT NULL DEFAULT (N''),
    [AvatarUrl] nvarchar(256) NOT NULL DEFAULT (N''),
    [Character] nvarchar(256) NOT NULL DEFAULT (N''),
    [Sex] int NOT NULL DEFAULT (2),
    [IDType] int NOT NULL DEFAULT (1),
    [AvatarWidth] int NOT NULL DEFAULT (0),
    [AvatarHeight] int NOT NULL DEFAULT (0),
    [Introduction] nvarchar(2000) NOT NULL DEFAULT (N''),
    [SignStatus] int NOT NULL DEFAULT (0),
    [Signature] nvarchar(2000) NOT NULL DEFAULT (N''),
    [Location] nvarchar(256) NOT NULL DEFAULT (N''),
    [Address] nvarchar(256) NOT NULL DEFAULT (N''),
    [PostNum] nvarchar(256) NOT NULL DEFAULT (N''),
    [Telphone] nvarchar(256) NOT NULL DEFAULT (N''),
    [YahooIM] nvarchar(256) NOT NULL DEFAULT (N''),
    [Skype] nvarchar(256) NOT NULL DEFAULT (N''),
    [Mobile] nvarchar(256) NOT NULL DEFAULT (N''),
    [MSN] nvarchar(256) NOT NULL DEFAULT (N''),
    [QQ] nvarchar(256) NOT NULL DEFAULT (N''),
    [Website] nvarchar(256) NOT NULL DEFAULT (N''),
    [Fax] nvarchar(256) NOT NULL DEFAULT (N''),
    [Score] int NOT NULL DEFAULT (0),
    [ExtScore1] int NOT NULL DEFAULT (0),
    [ExtScore2] int NOT NULL DEFAULT (0),
    [ExtScore3] int NOT NULL DEFAULT (0),
    [ExtScore4] int NOT NULL DEFAULT (0),
    [ExtScore5] int NOT NULL DEFAULT (0),
    [ExtScore6] int NOT NULL DEFAULT (0),
    [ExtScore7] int NOT NULL DEFAULT (0),
    [ExtScore8] int NOT NULL DEFAULT (0)
)
GO
CREATE TABLE [tordevik_Roles] (
    [RoleId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [RoleName] nvarchar(50) NOT NULL UNIQUE,
    [Description] nvarchar(256) NOT NULL,
    [IsAdminRole] bit NOT NULL,
    [IsSystemSign] bit NOT NULL
)
GO
CREATE TABLE [tordevik_UsersInRoles] (
    [UserId] int NOT NULL,
    [RoleId] int NOT NULL,
    PRIMARY KEY ([UserId], [RoleId])
)
GO
INSERT INTO [tordevik_Roles] ([RoleName], [Description], [IsAdminRole], [IsSystemSign]) VALUES (N'系统管理员', N'系统管理员', 1, 1)
GO
-- Membership: the changes of the users' scores (ScoreType 0 the score, 1 to 8 the extended scores)
CREATE TABLE [tordevik_ScoreLogs] (
    [ScoreLogId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [UserId] int NOT NULL,
    [ScoreType] int NOT NULL,
    [ScoreChanged] int NOT NULL,
    [NewScore] int NOT NULL,
    [ChangeDate] datetime NOT NULL DEFAULT (getdate()),
    [Reason] nvarchar(256) NOT NULL,
    [IsSystem] bit NOT NULL
)
GO
-- Membership: a user's last charge for reading an article, and the reads of it since (an article charged again)
CREATE TABLE [tordevik_ReadCharges] (
    [UserId] int NOT NULL,
    [NewsId] int NOT NULL,
    [ChargeDate] datetime NOT NULL,
    [ReadTimes] int NOT NULL,
    PRIMARY KEY ([UserId], [NewsId])
)
GO
-- Membership: the avatars that users pick from
CREATE TABLE [tordevik_UserPics] (
    [PicId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Url] nvarchar(256) NOT NULL,
    [Order] int NOT NULL
)
GO
