-- News: the articles of the columns (counted on the admin desktop)
CREATE TABLE [tordevik_News] (
    [NewsId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ColumnId] int NOT NULL,
    [Title] nvarchar(200) NOT NULL
)
GO
