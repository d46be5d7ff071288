-- PointCard: card types and point cards (ScoreType the user's extended score N that the card's points go to; UserName and UseDate once used)
CREATE TABLE [tordevik_PointCardType] (
    [CardTypeId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [CardTypeName] nvarchar(50) NOT NULL,
    [Comment] nvarchar(500) NULL,
    [Creator] nvarchar(50) NOT NULL
)
GO
CREATE TABLE [tordevik_PointCard] (
    [CardId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [CardGuid] nvarchar(50) NOT NULL UNIQUE,
    [CardPassword] nvarchar(50) NOT NULL,
    [CardTypeId] int NOT NULL,
    [ScoreType] int NOT NULL,
    [Money] decimal(18, 2) NOT NULL,
    [Point] int NOT NULL,
    [IsLock] bit NOT NULL,
    [ExpireDate] datetime NULL,
    [IsUse] bit NOT NULL DEFAULT 0,
    [UserName] nvarchar(50) NULL,
    [UseDate] datetime NULL
)
GO
