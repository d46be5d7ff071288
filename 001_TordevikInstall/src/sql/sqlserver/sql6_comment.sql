-- Comment: the comments on the articles (counted on the admin desktop)
CREATE TABLE [tordevik_Comments] (
    [CommentId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [NewsId] int NOT NULL,
    [Content] ntext NOT NULL
)
GO
