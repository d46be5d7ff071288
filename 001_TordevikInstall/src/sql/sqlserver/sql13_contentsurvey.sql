-- ContentSurvey: the content surveys (a vote put under content) and their items
CREATE TABLE [tordevik_ContentSurveys] (
    [SurveyId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [SurveyName] nvarchar(200) NOT NULL,
    [AllowMultiElection] bit NOT NULL,
    [MaxElectionCount] int NOT NULL,
    [Template] nvarchar(200) NOT NULL,
    [IsEnable] bit NOT NULL
)
GO
CREATE TABLE [tordevik_ContentSurveyItems] (
    [ItemId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [SurveyId] int NOT NULL,
    [ItemName] nvarchar(200) NOT NULL,
    [ShowOrder] int NOT NULL,
    [IsEnable] bit NOT NULL
)
GO
