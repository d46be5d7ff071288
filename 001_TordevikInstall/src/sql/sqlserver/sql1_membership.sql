-- Membership: users, roles and the users in each role
CREATE TABLE [tordevik_Users] (
    [UserId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [UserName] nvarchar(50) NOT NULL UNIQUE,
    [Password] nvarchar(128) NOT NULL,
    [PasswordSalt] nvarchar(32) NOT NULL,
    [Email] nvarchar(256) NOT NULL,
    [PasswordQuestion] nvarchar(256) NOT NULL,
    [PasswordAnswer] nvarchar(256) NOT NULL,
    [IsApproved] bit NOT NULL,
    [CreateDate] datetime NOT NULL DEFAULT (getdate()),
    [LastLoginDate] datetime NOT NULL DEFAULT (getdate()),
    [LastLoginIp] nvarchar(64) NOT NULL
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
