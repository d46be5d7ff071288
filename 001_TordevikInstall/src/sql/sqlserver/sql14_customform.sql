-- CustomFields: the classes of custom fields and their fields (Options: a line "value|title" an option)
CREATE TABLE [tordevik_CustomFieldClasses] (
    [FieldClassId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ClassName] nvarchar(100) NOT NULL
)
GO
CREATE TABLE [tordevik_CustomFields] (
    [FieldId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [FieldClassId] int NOT NULL,
    [FieldName] nvarchar(50) NOT NULL UNIQUE,
    [Name] nvarchar(100) NOT NULL,
    [ToolTip] nvarchar(200) NOT NULL,
    [IsRequired] bit NOT NULL,
    [Sequence] int NOT NULL,
    [FieldType] nvarchar(20) NOT NULL,
    [ControlType] nvarchar(30) NOT NULL,
    [Size] int NOT NULL,
    [Width] int NOT NULL,
    [Height] int NOT NULL,
    [Direction] int NOT NULL,
    [DefaultValue] nvarchar(2000) NOT NULL,
    [Options] nvarchar(4000) NOT NULL
)
GO
