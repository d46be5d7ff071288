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
-- PersonalizedForm: the form schemas, their fields (Options: a line "value|title" an option) and the data sent, a value a field
CREATE TABLE [tordevik_FormSchemas] (
    [SchemaId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [SchemaName] nvarchar(100) NOT NULL,
    [TableName] nvarchar(128) NOT NULL UNIQUE,
    [Description] nvarchar(1000) NOT NULL,
    [PurviewType] int NOT NULL,
    [UserGroups] nvarchar(200) NOT NULL,
    [FormPath] nvarchar(200) NOT NULL,
    [FormSucessSchema] nvarchar(200) NOT NULL,
    [FormFaultSchema] nvarchar(200) NOT NULL
)
GO
CREATE TABLE [tordevik_FormFields] (
    [FieldId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [SchemaId] int NOT NULL,
    [FieldName] nvarchar(128) NOT NULL,
    [FieldLabel] nvarchar(100) NOT NULL,
    [Size] int NOT NULL,
    [Sequence] int NOT NULL,
    [DataType] int NOT NULL,
    [FieldType] nvarchar(20) NOT NULL,
    [Format] nvarchar(50) NOT NULL,
    [Tooltip] nvarchar(200) NOT NULL,
    [Editable] bit NOT NULL,
    [IsRequired] bit NOT NULL,
    [ShowInList] bit NOT NULL,
    [ControlType] nvarchar(30) NOT NULL,
    [DefaultValue] nvarchar(2000) NOT NULL,
    [Direction] int NOT NULL,
    [Width] int NOT NULL,
    [Height] int NOT NULL,
    [Options] nvarchar(4000) NOT NULL
)
GO
CREATE TABLE [tordevik_FormData] (
    [Id] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [SchemaId] int NOT NULL,
    [AddTime] datetime NOT NULL
)
GO
CREATE TABLE [tordevik_FormDataValues] (
    [ValueId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [DataId] int NOT NULL,
    [FieldName] nvarchar(128) NOT NULL,
    [FieldValue] nvarchar(4000) NOT NULL
)
GO
