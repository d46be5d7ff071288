-- Private messages: between users (by user name); a message not sent yet is its sender's draft
CREATE TABLE [tordevik_PrivateMessages] (
    [MessageId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Sender] nvarchar(50) NOT NULL,
    [Recipient] nvarchar(50) NOT NULL,
    [Subject] nvarchar(100) NOT NULL,
    [Content] ntext NOT NULL,
    [Accessorie] nvarchar(256) NOT NULL,
    [SendDate] datetime NOT NULL DEFAULT (getdate()),
    [IsRead] bit NOT NULL,
    [IsDraft] bit NOT NULL
)
GO
