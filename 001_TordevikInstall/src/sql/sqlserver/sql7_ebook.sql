-- E-books: the book categories (a tree by ParentId)
CREATE TABLE tordevik_EbookCategories (
    CategoryId int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ParentId int NOT NULL DEFAULT 0,
    CategoryName nvarchar(100) NOT NULL,
    NaviPosition nvarchar(1000) NOT NULL DEFAULT N'',
    ShowOrder int NOT NULL DEFAULT 0,
    IsEnable bit NOT NULL DEFAULT 1
)
GO
-- E-books: the books' properties (the choices of a book's property list)
CREATE TABLE tordevik_EbookProperties (
    PropertyId int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    PropertyName nvarchar(100) NOT NULL,
    Description nvarchar(500) NOT NULL DEFAULT N''
)
GO
-- E-books: the books (Properties: the property names chosen, comma-separated; SerialState 0 serialising, 1 finished;
-- State 0 not checked, 1 passed, 2 refused)
CREATE TABLE tordevik_Ebooks (
    BookId int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CategoryId int NOT NULL,
    BookName nvarchar(100) NOT NULL,
    Publisher nvarchar(100) NOT NULL DEFAULT N'',
    Author nvarchar(100) NOT NULL DEFAULT N'',
    ISBN nvarchar(100) NOT NULL DEFAULT N'',
    ImgUrl nvarchar(500) NOT NULL DEFAULT N'',
    Thumbnails nvarchar(500) NOT NULL DEFAULT N'',
    Tag nvarchar(100) NOT NULL DEFAULT N'',
    Summary ntext NOT NULL DEFAULT N'',
    Catalogue ntext NOT NULL DEFAULT N'',
    FilePath nvarchar(500) NOT NULL DEFAULT N'',
    SerialState int NOT NULL DEFAULT 0,
    State int NOT NULL DEFAULT 0,
    Properties nvarchar(1000) NOT NULL DEFAULT N'',
    CreateDate datetime NOT NULL
)
GO
-- E-books: the chapters of a book
CREATE TABLE tordevik_EbookChapters (
    ChapterId int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    BookId int NOT NULL,
    ChapterNumber int NOT NULL DEFAULT 0,
    Title nvarchar(100) NOT NULL
)
GO
-- E-books: the articles (texts) of a chapter
CREATE TABLE tordevik_EbookArticles (
    ArticleId int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ChapterId int NOT NULL,
    Title nvarchar(100) NOT NULL,
    Content ntext NOT NULL DEFAULT N'',
    CreateDate datetime NOT NULL
)
GO
-- E-books: the settings (one row): the book files' allowed extensions and largest size in KB, the thumbnails' size
CREATE TABLE tordevik_EbookSettings (
    SettingId int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    AllowFiles nvarchar(500) NOT NULL,
    MaxFileSize int NOT NULL,
    ThumbnailWidth int NOT NULL,
    ThumbnailHeight int NOT NULL
)
GO
INSERT INTO tordevik_EbookSettings (AllowFiles, MaxFileSize, ThumbnailWidth, ThumbnailHeight) VALUES (N'txt|rar|zip|pdf|chm|doc', 1024, 100, 68)
