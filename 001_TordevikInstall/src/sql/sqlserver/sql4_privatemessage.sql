-- Private messages: between users (by user name); a message not sent yet is its sender's draft, whose
-- Recipient holds the recipients as typed; each side removes a sent message from its own box
CREATE TABLE [tordevik_PrivateMessages] (
    [MessageId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [Sender] nvarchar(50) NOT NULL,
    [Recipient] nvarchar(100) NOT NULL,
    [Subject] nvarchar(100) NOT NULL,
    [Content] ntext NOT NULL,
    [Accessorie] nvarchar(256) NOT NULL,
    [SendDate] datetime NOT NULL DEFAULT (getdate()),
    [IsRead] bit NOT NULL,
    [IsDraft] bit NOT NULL,
    [SenderDeleted] bit NOT NULL DEFAULT (0),
    [RecipientDeleted] bit NOT NULL DEFAULT (0)
)
GO
