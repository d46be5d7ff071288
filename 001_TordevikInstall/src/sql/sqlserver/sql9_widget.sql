-- Widget: the settings of the desktop widgets that have them, a row a widget folder (DisplayMode 1 maximized, 2 minimized; ShowCount items shown)
CREATE TABLE [tordevik_Widgets] (
    [WidgetId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [WidgetName] nvarchar(50) NOT NULL UNIQUE,
    [Title] nvarchar(100) NOT NULL,
    [DisplayMode] int NOT NULL,
    [ShowCount] int NOT NULL
)
GO
INSERT INTO [tordevik_Widgets] ([WidgetName], [Title], [DisplayMode], [ShowCount]) VALUES (N'PrivateMessage', N'站内信', 1, 5)
GO
