-- Survey: the surveys, their questions, the questions' options and the visitors' answers
CREATE TABLE [tordevik_Surveys] (
    [SurveyId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [SurveyTitle] nvarchar(200) NOT NULL,
    [Description] nvarchar(2000) NULL,
    [BeginTime] datetime NOT NULL,
    [EndTime] datetime NOT NULL,
    [Template] nvarchar(200) NULL,
    [ResultTemplate] nvarchar(200) NULL,
    [FormSucessSchema] nvarchar(2000) NULL,
    [FormFaultSchema] nvarchar(2000) NULL,
    [IsEnable] bit NOT NULL,
    [IpRepeatNum] int NOT NULL,
    [IpRepeatTimes] int NOT NULL,
    [LockIp] nvarchar(2000) NULL,
    [IsRequireLogin] bit NOT NULL,
    [Roles] nvarchar(200) NULL,
    [IsCheckCode] bit NOT NULL,
    [IsAllowViewStatistics] bit NOT NULL
)
GO
CREATE TABLE [tordevik_SurveyQuestions] (
    [QuestionId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [SurveyId] int NOT NULL,
    [QuestionTitle] nvarchar(500) NOT NULL,
    [QuestionType] nvarchar(20) NOT NULL,
    [ShowOrder] int NOT NULL,
    [IsEnable] bit NOT NULL,
    [Direction] int NOT NULL,
    [Width] int NOT NULL,
    [Height] int NOT NULL
)
GO
CREATE TABLE [tordevik_SurveyOptions] (
    [OptionId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [QuestionId] int NOT NULL,
    [OptionValue] nvarchar(200) NOT NULL,
    [OptionTitle] nvarchar(500) NOT NULL
)
GO
CREATE TABLE [tordevik_SurveyAnswers] (
    [ID] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [SurveyId] int NOT NULL,
    [IP] nvarchar(50) NOT NULL,
    [UserName] nvarchar(50) NULL,
    [VoteDate] datetime NOT NULL
)
GO
CREATE TABLE [tordevik_SurveyAnswerItems] (
    [AnswerItemId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [AnswerId] int NOT NULL,
    [QuestionId] int NOT NULL,
    [Answer] nvarchar(4000) NOT NULL
)
GO
