-- Menu: the admin menu (a group, ParentId 0 and no NavigateUrl, holds the admin pages, named by their path under ~/admin/;
-- the front menu, IsAdminModule 0, likewise holds the member area's pages;
-- ModuleState 0 keeps a page out of the menu tree; ModuleType 1 a normal menu, 0 an extra one), the roles' rights to open its pages, its rows' operations and the roles' rights to them,
-- and the shortcuts (ShortcutType admin, user, or me: the Creator's own); role 1 holds every right
CREATE TABLE [tordevik_Modules] (
    [ModuleId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ParentId] int NOT NULL,
    [ModuleName] nvarchar(50) NOT NULL,
    [NavigateUrl] nvarchar(256) NOT NULL,
    [ShowOrder] int NOT NULL,
    [ModuleState] bit NOT NULL,
    [IsAdminModule] bit NOT NULL,
    [ResGuid] nvarchar(36) NOT NULL,
    [ModuleType] int NOT NULL DEFAULT 1,
    [Target] nvarchar(50) NOT NULL DEFAULT N'mainFrame',
    [BigPictureUrl] nvarchar(256) NOT NULL DEFAULT N'images/item.gif',
    [SmallPictureUrl] nvarchar(256) NOT NULL DEFAULT N'images/item.gif',
    [CreateDate] datetime NOT NULL DEFAULT (GETDATE())
)
GO
CREATE TABLE [tordevik_ModulesInRoles] (
    [RoleId] int NOT NULL,
    [ModuleId] int NOT NULL,
    PRIMARY KEY ([RoleId], [ModuleId])
)
GO
CREATE TABLE [tordevik_ModuleOperations] (
    [OperationId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ModuleId] int NOT NULL,
    [OperationCode] nvarchar(500) NOT NULL,
    [OperationName] nvarchar(50) NOT NULL,
    [Description] nvarchar(500) NOT NULL,
    [ResGuid] nvarchar(36) NOT NULL
)
GO
CREATE TABLE [tordevik_OperationsInRoles] (
    [RoleId] int NOT NULL,
    [OperationId] int NOT NULL,
    PRIMARY KEY ([RoleId], [OperationId])
)
GO
CREATE TABLE [tordevik_Shortcuts] (
    [ShortcutId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ShortcutName] nvarchar(200) NOT NULL,
    [NavigateUrl] nvarchar(256) NOT NULL,
    [Target] nvarchar(50) NOT NULL,
    [ShowOrder] int NOT NULL,
    [Description] nvarchar(500) NOT NULL,
    [ShortcutType] nvarchar(10) NOT NULL,
    [IsSystem] bit NOT NULL DEFAULT 0,
    [Creator] nvarchar(50) NOT NULL,
    [CreateDate] datetime NOT NULL DEFAULT (GETDATE())
)
GO
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES (0, N'附件管理', N'', 1, 1, 1, '8faffba1-a455-5761-be9c-995b1a47fc60');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES (0, N'附件位置管理', N'', 2, 1, 1, '8016114e-93b6-5ee4-94bf-d0a73b868e3b');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES (0, N'广告管理', N'', 3, 1, 1, '602bc8c2-bc67-5edb-aa92-79d4813e1468');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES (0, N'栏目管理', N'', 4, 1, 1, '14eb3887-d5ba-5b6e-a42a-6755135ebc7a');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES (0, N'文章管理', N'', 5, 1, 1, 'ce0ba7c9-cd01-5fe9-a8c6-c74d28ce7cb2');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES (0, N'专题管理', N'', 6, 1, 1, 'ce2eb1fc-994f-578f-b2a7-aaa4784b26ed');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES (0, N'评论管理', N'', 7, 1, 1, 'a3a20b10-18f1-5d73-9cab-9962d463a449');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES (0, N'生成管理', N'', 8, 1, 1, 'b4dc1a8d-4c24-5e6a-b3b2-60940ab6ed92');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES (0, N'模板管理', N'', 9, 1, 1, '7109f655-b688-58c6-b856-48c831763ca0');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES (0, N'电子书管理', N'', 10, 1, 1, 'f76dc365-ea2e-5f81-baad-bb719cea09c5');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES (0, N'问卷调查管理', N'', 11, 1, 1, '10dab598-4f95-57e7-b343-1d22d5fd377e');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES (0, N'自定义表单管理', N'', 12, 1, 1, '16232541-4f22-5c91-a21e-3c08c9f42c55');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES (0, N'友情链接管理', N'', 13, 1, 1, 'f87d3906-9483-56d1-b91e-6ac1cf79361d');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES (0, N'点卡管理', N'', 14, 1, 1, '54ad9802-b9bf-5519-8fcc-5a3d052862a7');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES (0, N'用户管理', N'', 15, 1, 1, '657f9a74-7c94-5990-bd2c-fc569ceddf80');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES (0, N'站内信', N'', 16, 1, 1, 'cc34fa48-9add-5f9e-9ee7-3e1dd38d93f7');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES (0, N'个人资料', N'', 17, 1, 1, '68b913e5-9772-5765-a480-8a2bf1f26e46');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES (0, N'系统设置', N'', 18, 1, 1, 'af062851-fe67-57e1-8e65-2710c0e5ba46');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES (0, N'菜单管理', N'', 19, 1, 1, '12e71c54-6a42-52eb-b7cd-b96ebcbc107a');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES (0, N'系统维护', N'', 20, 1, 1, 'ded8f027-1800-551e-a6a8-11a9e9a790a6');
-- The front menu's groups (21, 22): the member area's pages, named by their path from the site's root, are at the end
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES (0, N'站内信', N'', 1, 1, 0, '087c6859-0590-5c6f-90ae-d69f708e1d5e');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES (0, N'个人资料', N'', 2, 1, 0, 'aa647a1a-bbe7-50f7-9980-9b4823d5f07d');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES
    (1, N'附件管理', N'AccessorieFile/filelist.aspx', 1, 1, 1, 'c12f250e-0cc6-5eeb-9412-fb84b6ee3a8d'),
    (1, N'编辑附件', N'AccessorieFile/edit.aspx', 2, 0, 1, '76beef71-d9a3-565d-891c-f86b48e05861');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES
    (2, N'附件位置管理', N'AccessorieServer/accessorieserverlist.aspx', 1, 1, 1, 'd7d71ed0-bf20-5f08-b8e8-b1f3ef78d3d6'),
    (2, N'新增位置', N'AccessorieServer/addaccessorieserver.aspx', 2, 1, 1, 'efbeab57-8cce-5122-b1bb-d1ed067e9a45'),
    (2, N'修改位置', N'AccessorieServer/updateaccessorieserver.aspx', 3, 0, 1, '0475d1ba-b728-5fff-be8d-4ee77e841237');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES
    (3, N'广告管理', N'Advertisement/adlist.aspx', 1, 1, 1, '5d6c39fc-b250-5db8-8fd6-30be56d46af1'),
    (3, N'新增广告', N'Advertisement/addad.aspx', 2, 1, 1, '3a24de33-9b28-5f9f-91dd-27eba3199d6b'),
    (3, N'修改广告', N'Advertisement/updatead.aspx', 3, 0, 1, '24340180-f112-566c-8b2f-cbf9bef2a931'),
    (3, N'预览广告', N'Advertisement/preview.aspx', 4, 0, 1, 'f945b68d-3213-5c4d-b671-f8eed844c815'),
    (3, N'广告位管理', N'Advertisement/adpostionlist.aspx', 5, 1, 1, 'f505560b-0b12-55e3-b010-40ca00163811'),
    (3, N'新增广告位', N'Advertisement/addadpostion.aspx', 6, 1, 1, '66357a26-8dde-517a-b259-4cf4e188f4b0'),
    (3, N'修改广告位', N'Advertisement/updateadpostion.aspx', 7, 0, 1, '8554a717-9a23-5130-a3b5-ae4b575ef60e');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES
    (4, N'栏目管理', N'Column/columnlist.aspx', 1, 1, 1, 'bb82d767-e7b5-5fdb-9750-a14c7530b1d8'),
    (4, N'新增栏目', N'Column/generalcolumnadd.aspx', 2, 1, 1, '234f5c7d-a083-5ef1-bfdd-ae7c5530fbd6'),
    (4, N'编辑栏目', N'Column/generalcolumnedit.aspx', 3, 0, 1, '4a3e9d4b-e954-5ce0-abc6-f3efadc70af3'),
    (4, N'新增单页栏目', N'Column/singlecolumnadd.aspx', 4, 1, 1, 'e403c8f2-7697-57fe-8dd9-966e9a75a084'),
    (4, N'编辑单页栏目', N'Column/singlecolumnedit.aspx', 5, 0, 1, 'cd59a1d0-7577-5298-b04e-ae9d30015b36'),
    (4, N'新增链接栏目', N'Column/linkcolumnadd.aspx', 6, 1, 1, 'cf425e1b-cf3e-55f2-8dd1-f996fc6683c6'),
    (4, N'编辑链接栏目', N'Column/linkcolumnedit.aspx', 7, 0, 1, '61e78c11-76fe-55ad-94ae-1cb4996f5b5f'),
    (4, N'合并栏目', N'Column/columnmerge.aspx', 8, 1, 1, '4b2e80dc-cb0f-524e-9ec2-2f34ab4b728b'),
    (4, N'移动栏目', N'Column/columnmove.aspx', 9, 1, 1, 'ed6f22be-9d9c-556e-a267-9647922656a8');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES
    (5, N'文章管理', N'News/newslist.aspx', 1, 1, 1, '7dfa580d-53d1-58e2-9f54-867cfa8f4545'),
    (5, N'新增文章', N'News/addnews.aspx', 2, 1, 1, '02c2e2dd-b9c2-549d-9c43-44149b47cb75'),
    (5, N'新增标题文章', N'News/addtitlenews.aspx', 3, 1, 1, 'd23f96d3-1de4-52b1-bc88-3809f6655ffe'),
    (5, N'修改文章', N'News/updatenews.aspx', 4, 0, 1, '29367c3d-678c-5878-a0ca-408b3e352c6a'),
    (5, N'作者管理', N'News/newsauthorlist.aspx', 5, 1, 1, '5b517b49-d4c3-578b-a7c1-f78a23cc8919'),
    (5, N'新增作者', N'News/addnewsauthor.aspx', 6, 0, 1, '56a08042-57c7-58ed-9073-2b0ac1d976b7'),
    (5, N'来源管理', N'News/newssourcelist.aspx', 7, 1, 1, '8dd0f38f-7245-5364-8ade-34c3772de231'),
    (5, N'新增来源', N'News/addnewssource.aspx', 8, 0, 1, '9e4f8b28-eb28-563a-b7d7-63fa1ee926f5'),
    (5, N'修改来源', N'News/updatenewssource.aspx', 9, 0, 1, '02158deb-e1ea-570c-89b4-87df453ce779'),
    (5, N'关键字管理', N'News/newstaglist.aspx', 10, 1, 1, '6648b825-7770-5ac9-aa22-0e4e61bb5879'),
    (5, N'新增关键字', N'News/addnewstag.aspx', 11, 0, 1, '25c5ed18-b108-5c13-b1b0-a1c8c569f195'),
    (5, N'修改关键字', N'News/updatenewstag.aspx', 12, 0, 1, '16e0ac8a-bba3-53c3-8f52-97628b6464f6'),
    (5, N'属性管理', N'News/newspropertieslist.aspx', 13, 1, 1, '1b4906d0-dd92-52d5-91ed-2f389b8b50da'),
    (5, N'新增属性', N'News/addnewsproperties.aspx', 14, 0, 1, '915bb238-4c6e-55f5-b4d1-2a5851a5b8c6'),
    (5, N'修改属性', N'News/updatenewsproperties.aspx', 15, 0, 1, '38ab283e-02a2-5187-a587-c14d60f7257a'),
    (5, N'缩略图/水印设置', N'News/uploadsettings.aspx', 16, 1, 1, '79a9d9f6-c53c-544c-8e34-06cc0affb348');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES
    (6, N'专题管理', N'Special/speciallist.aspx', 1, 1, 1, 'ad9d801d-2076-5f0f-9ae2-70af9d1c01a9'),
    (6, N'新增专题', N'Special/special_add.aspx', 2, 1, 1, '39143c71-18ab-549b-808c-82961afbf50f'),
    (6, N'新增链接专题', N'Special/speciallink_add.aspx', 3, 1, 1, '7f8d407a-a5fb-5333-a965-d941932a7fe3'),
    (6, N'修改内容专题', N'Special/updatespecial.aspx', 4, 0, 1, '4ba2b426-ff21-5023-84b1-fe149f8aac93'),
    (6, N'专题内容', N'Special/specialcontentlist.aspx', 5, 0, 1, '2a44e1d2-70dd-51dd-8e26-28e376fe9784');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES
    (7, N'评论管理', N'Comment/commentlist.aspx', 1, 1, 1, '6b077f8a-29a7-587b-91c0-6af9f2f033b5'),
    (7, N'查看回帖', N'Comment/commentreplylist.aspx', 2, 0, 1, '7ae4a284-f4a4-5817-ae14-ccc169064430'),
    (7, N'评论投票组管理', N'Comment/votegrouplist.aspx', 3, 1, 1, 'e594ae0d-b4af-5048-8ac3-2009fd8aaeb2'),
    (7, N'新增评论投票组', N'Comment/addgroup.aspx', 4, 0, 1, '37e962a1-9ffe-5405-9c75-5a5a524be6e0'),
    (7, N'修改评论投票组', N'Comment/editgroup.aspx', 5, 0, 1, 'a60fac33-a002-54d4-8a7f-8bbfa6d0f04e'),
    (7, N'评论投票项', N'Comment/voteitemlist.aspx', 6, 0, 1, '9a42cdef-6b9b-5533-ae96-68dace93b958'),
    (7, N'新增评论投票项', N'Comment/addvoteitem.aspx', 7, 0, 1, '726f1f24-c178-56bd-ac89-67ade753d663'),
    (7, N'修改评论投票项', N'Comment/editvoteitem.aspx', 8, 0, 1, 'f7c44f61-83db-5dc0-a928-937709dd6576');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES
    (8, N'生成首页', N'Publish/releaseIndexPage.aspx', 1, 1, 1, '60defacc-2cbe-5d25-9dbf-cd35fcd2a30c'),
    (8, N'生成栏目页', N'Publish/releaseColumnPage.aspx', 2, 1, 1, 'f05aed63-93fd-5112-8905-ec75e2a6ec24'),
    (8, N'生成内容页', N'Publish/releaseContentPage.aspx', 3, 1, 1, '557c752e-8bc5-585f-b8d9-3b9ca2f92bce'),
    (8, N'生成专题页', N'Publish/releaseSpecialPage.aspx', 4, 1, 1, 'a4324d8f-e12b-5afd-92ee-c7c81785a3e0'),
    (8, N'定制生成配置', N'ReleaseSettings/list.aspx', 5, 1, 1, '830eba24-da02-5619-8471-d7a3c3e26265'),
    (8, N'修改生成配置', N'ReleaseSettings/settings.aspx', 6, 0, 1, 'fcacbd00-df68-5021-bb8e-5c15eb71662e');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES
    (9, N'模板文件管理', N'TempletFile/filelist.aspx', 1, 1, 1, '12e2c097-4770-5481-ad27-b84a75d7c7c1'),
    (9, N'编辑模板文件', N'TempletFile/edit.aspx', 2, 0, 1, '4d914ed6-ed62-5ddc-8a94-4ecf44407e32'),
    (9, N'站点文件管理', N'SiteFile/filelist.aspx', 3, 1, 1, 'e9f0ea4a-6c1b-5267-9001-f1d61c0f631f'),
    (9, N'编辑站点文件', N'SiteFile/edit.aspx', 4, 0, 1, '2882ebd4-03cc-5065-9bea-e5f819cebe69'),
    (9, N'常量管理', N'variables/list.aspx', 5, 1, 1, '6aa511d6-4059-511d-99ee-73d0a16ac8ab'),
    (9, N'新增常量', N'variables/add.aspx', 6, 1, 1, '2c8675fe-102b-52ab-838f-d8ece4490e23'),
    (9, N'编辑常量', N'variables/edit.aspx', 7, 0, 1, '5077d94a-a924-5e4c-a73d-412c51d1450a');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES
    (10, N'电子书管理', N'ebook/booklist.aspx', 1, 1, 1, '71f8e11d-77ad-5f5a-832a-0a2b357d9b6d'),
    (10, N'新增电子书', N'ebook/bookadd.aspx', 2, 1, 1, '0c3c9894-1498-58cb-8369-f31fc437c2b2'),
    (10, N'修改电子书', N'ebook/bookedit.aspx', 3, 0, 1, 'fa1c9455-355d-5201-b36f-ee334c6cf819'),
    (10, N'章节管理', N'ebook/chapterlist.aspx', 4, 0, 1, '2a5f2e9a-d659-5801-a42b-2f7ef1803c2c'),
    (10, N'新增章节', N'ebook/chapteradd.aspx', 5, 0, 1, '170c730e-3b2a-59ab-880d-41a468b753d4'),
    (10, N'文章管理', N'ebook/articlelist.aspx', 6, 0, 1, '573cd56d-d0bb-5022-8947-569b300289ae'),
    (10, N'新增文章', N'ebook/articleadd.aspx', 7, 0, 1, '1d7f470a-b4bc-5cbe-affe-1c4dc50afb27'),
    (10, N'修改文章', N'ebook/articleedit.aspx', 8, 0, 1, '6426f076-1f5c-517a-b29a-a869a12c9003'),
    (10, N'书籍类别管理', N'ebook/categorylist.aspx', 9, 1, 1, 'efd4b0cf-df04-544d-b487-d06c7a4d7763'),
    (10, N'新增分类', N'ebook/categoryadd.aspx', 10, 1, 1, '5eb36dbe-006a-514a-b883-f1c82e596d63'),
    (10, N'属性管理', N'ebook/propertieslist.aspx', 11, 1, 1, 'fcf45ed9-5caa-5d30-aa43-0e4ccbc3fd43'),
    (10, N'新增属性', N'ebook/addproperties.aspx', 12, 0, 1, '36d9bb4b-dc27-5820-a9c5-dbc96667f5cd'),
    (10, N'修改属性', N'ebook/updateproperties.aspx', 13, 0, 1, '738b5003-3768-584b-bb7f-8b0988a553a5'),
    (10, N'电子书配置管理', N'ebook/setting.aspx', 14, 1, 1, '9ad3f3b3-d8c7-5fc0-9e03-f37173128707');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES
    (11, N'问卷调查管理', N'Survey/surveylist.aspx', 1, 1, 1, 'a2148cfc-f957-510f-bbe9-d025a263ca78'),
    (11, N'新增问卷调查', N'Survey/surveyadd.aspx', 2, 1, 1, '14fafd08-2551-5040-9167-c58672f03395'),
    (11, N'修改问卷调查', N'Survey/surveyedit.aspx', 3, 0, 1, 'cc0e2674-51e4-5f59-b2bd-01984bc0e0cc'),
    (11, N'问卷调查选项', N'Survey/surveyitemlist.aspx', 4, 0, 1, '95d52fda-d333-57cc-840e-ec9dda466306'),
    (11, N'新增问卷调查选项', N'Survey/surveyitemadd.aspx', 5, 0, 1, '0448f04f-8d31-5bbc-aa3f-d0ba2c1d5b0e'),
    (11, N'修改问卷调查选项', N'Survey/surveyitemedit.aspx', 6, 0, 1, '0dd3ef52-9e69-57e8-94fb-16ea7ff1f5b4'),
    (11, N'问题选项', N'Survey/questionitem.aspx', 7, 0, 1, '4fee65cb-ab5e-5837-85ac-552dbff58114'),
    (11, N'答卷管理', N'Survey/answerlist.aspx', 8, 0, 1, 'fa6b5ecb-a361-5184-b428-995c18a6781e'),
    (11, N'查看答卷', N'Survey/viewanswer.aspx', 9, 0, 1, 'd451671a-0d86-5f77-a5d9-afb24ca6533b'),
    (11, N'调查统计', N'Survey/stats.aspx', 10, 0, 1, 'a3b491aa-8fb9-57ca-abca-c061b9638a78'),
    (11, N'内容调查管理', N'ContentSurvey/contentlist.aspx', 11, 1, 1, '3f4670ca-ff92-51d5-a6e2-a797924c205c'),
    (11, N'新增内容调查', N'ContentSurvey/contentadd.aspx', 12, 1, 1, 'd18edbc4-68bd-5b99-8d4c-7ba4cf7cc512'),
    (11, N'修改内容调查', N'ContentSurvey/contentedit.aspx', 13, 0, 1, '7a5e0d5e-72b6-5b9e-8e71-c77574f9294b'),
    (11, N'内容调查选项', N'ContentSurvey/contentitemlist.aspx', 14, 0, 1, '3e310cae-2ee0-50a0-9679-d87f4117313e'),
    (11, N'新增内容调查选项', N'ContentSurvey/contentitemadd.aspx', 15, 0, 1, 'f72e7222-2990-53fb-98ba-3bf3281600bd'),
    (11, N'修改内容调查选项', N'ContentSurvey/contentitemedit.aspx', 16, 0, 1, '42331ad4-353d-5001-abc1-eb683fcf3931');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES
    (12, N'自定义表单管理', N'PersonalizedForm/schemalist.aspx', 1, 1, 1, '9bb3bccc-603d-57e2-842d-dd1e5b2ebb96'),
    (12, N'新增数据表单', N'PersonalizedForm/schemaadd.aspx', 2, 1, 1, '770645d9-9fbe-57bf-97d4-f44dc1b6393f'),
    (12, N'修改数据表单', N'PersonalizedForm/schemaedit.aspx', 3, 0, 1, 'e3a3fdba-32dd-542d-b4a5-8032d832ad97'),
    (12, N'字段管理', N'PersonalizedForm/itemlist.aspx', 4, 0, 1, '72a2559e-2d23-5e17-b0ca-3771987c0f17'),
    (12, N'新增字段', N'PersonalizedForm/itemadd.aspx', 5, 0, 1, 'f53bcb36-d8df-513d-b2a2-3ba540b7a486'),
    (12, N'修改字段', N'PersonalizedForm/itemedit.aspx', 6, 0, 1, 'e2f1d608-cbfa-5f43-b605-53ac7165cf08'),
    (12, N'表单数据', N'PersonalizedForm/datalist.aspx', 7, 0, 1, 'd9c288e2-9e36-5e83-9c69-b3c475f28d45'),
    (12, N'新增数据', N'PersonalizedForm/dataadd.aspx', 8, 0, 1, '80fcf710-307f-556e-8a10-fe16c5991165'),
    (12, N'修改数据', N'PersonalizedForm/dataedit.aspx', 9, 0, 1, 'a33da8aa-49d8-5f29-a0a8-3cf9b10d34d5'),
    (12, N'查看数据', N'PersonalizedForm/datainfo.aspx', 10, 0, 1, '7fd2a32c-2e35-5e11-baf4-171cfaffa1cc');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES
    (13, N'友情链接分类管理', N'Link/classlist.aspx', 1, 1, 1, '50d90e81-c405-5d44-ae90-0da76a340d67'),
    (13, N'新增友情链接分类', N'Link/classadd.aspx', 2, 1, 1, 'b9484a21-2ca4-5e06-b6e2-323eba0b3dfb'),
    (13, N'修改友情链接分类', N'Link/classedit.aspx', 3, 0, 1, '4788c539-88e1-5adc-83c5-4b6b956cbc03'),
    (13, N'新增友情链接', N'Link/linkadd.aspx', 4, 0, 1, '10704bda-d5ea-52d2-a7b5-05cddfbfca81'),
    (13, N'修改友情链接', N'Link/linkedit.aspx', 5, 0, 1, 'd41692ac-b469-58c4-9125-a3fc2bc202a3');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES
    (14, N'点卡管理', N'PointCard/cardlist.aspx', 1, 1, 1, 'b5ac9577-b777-5dd5-920f-6ded670d5597'),
    (14, N'新增点卡', N'PointCard/cardcreat.aspx', 2, 1, 1, '5ee43e7e-01a8-5bdd-bd24-df6604907d77'),
    (14, N'批量新增点卡', N'PointCard/cardcreatbatch.aspx', 3, 1, 1, 'c1067603-600a-51e5-a9ff-79c56400515e'),
    (14, N'修改点卡', N'PointCard/updatecard.aspx', 4, 0, 1, '313a33ac-2012-542b-bc88-f79d0ae3e91e'),
    (14, N'点卡充值', N'PointCard/usecard.aspx', 5, 1, 1, 'f4009d39-12ed-5ccd-9252-f188ba5fa0ee'),
    (14, N'点卡类型管理', N'PointCard/cardtypelist.aspx', 6, 1, 1, '3752452e-36eb-513b-842c-61720b2886c2'),
    (14, N'新增点卡类型', N'PointCard/addcardtype.aspx', 7, 1, 1, 'a74436b1-8617-5c89-aee3-71569871a4cd'),
    (14, N'修改点卡类型', N'PointCard/updatecardtype.aspx', 8, 0, 1, '4832a0c5-8f2a-5457-9e0a-d29af0dd142b');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES
    (15, N'用户管理', N'Users/list.aspx', 1, 1, 1, 'b30e830d-6f99-5aa8-88f4-1f45231f038d'),
    (15, N'新增用户', N'Users/adduser.aspx', 2, 1, 1, 'a0d8b418-ab28-5a50-9a12-03e44b9c6c32'),
    (15, N'修改用户信息', N'Users/edituser.aspx', 3, 0, 1, '8a895f63-c660-5b71-8011-656b93feec21'),
    (15, N'修改用户基本信息', N'Users/editbaseinfo.aspx', 4, 0, 1, 'bed6f51a-4c8b-5e37-95d7-742a65dd348c'),
    (15, N'修改用户联系信息', N'Users/editcontactinfo.aspx', 5, 0, 1, '25b504cb-a436-5dc5-9548-e36538709c20'),
    (15, N'修改用户详细信息', N'Users/editdetailinfo.aspx', 6, 0, 1, 'da8a2430-dac6-5bf4-8463-df761c67e4cb'),
    (15, N'修改用户安全信息', N'Users/editsafeinfo.aspx', 7, 0, 1, '3349eb60-d213-5736-b5c8-498e9d416476'),
    (15, N'修改用户积分', N'Users/editscore.aspx', 8, 0, 1, 'b8e93a8a-0fd7-56ad-98b2-eb56db6bfd38'),
    (15, N'增减积分', N'Users/addminusscore.aspx', 9, 0, 1, 'fe3ff8d2-36b2-5fbb-a5b4-271b8416c643'),
    (15, N'查看用户', N'Users/viewuser.aspx', 10, 0, 1, '32e41e36-2c2a-5bcb-b704-b9a7c00b3713'),
    (15, N'用户基本信息', N'Users/viewbaseinfo.aspx', 11, 0, 1, '1cc81ff6-c8a1-5083-bd38-382ec590a195'),
    (15, N'用户联系信息', N'Users/viewcontactinfo.aspx', 12, 0, 1, 'cb4316c2-10d4-56d3-b42c-16fb5a6c403d'),
    (15, N'用户详细信息', N'Users/viewdetailinfo.aspx', 13, 0, 1, '21911c3d-6ab6-5b9b-a9cc-bcf79f7046a4'),
    (15, N'积分记录', N'Users/viewscore.aspx', 14, 0, 1, 'edea3cd6-3ab4-5424-a8d4-edae66696334'),
    (15, N'积分信息', N'Users/viewscoreinfo.aspx', 15, 0, 1, '517175f9-f7c4-53bb-939c-2785aa38eec6'),
    (15, N'发送邮件', N'Users/sendmail.aspx', 16, 0, 1, '5629a05c-7ffe-5de6-904a-90dcb8f2799f'),
    (15, N'批量设置用户组', N'Users/setrolesbatch.aspx', 17, 0, 1, 'c1b1c0c9-d7a2-524d-80c9-7d3ae9d0fcf2'),
    (15, N'设置用户组', N'Users/setuserinroles.aspx', 18, 0, 1, '068c09ad-1c4d-5a02-8e44-68afe0858eba'),
    (15, N'用户组管理', N'Roles/list.aspx', 19, 1, 1, 'f9f36704-fa2b-5140-95a0-2238d9250ba4'),
    (15, N'新增用户组', N'Roles/add.aspx', 20, 1, 1, '4dbf4874-f201-5c4b-9ec7-9be924fb12c5'),
    (15, N'修改用户组', N'Roles/edit.aspx', 21, 0, 1, '3d4f2d81-4192-548e-b6f7-4a1a51fb1610'),
    (15, N'检查用户组名', N'Roles/checkrolename.aspx', 22, 0, 1, '66ccd918-2d5b-5710-ad40-ce9af7c75ade'),
    (15, N'设置用户组后台权限', N'Roles/setrolepermission.aspx', 23, 0, 1, '220370d7-4477-5d49-9406-bf757aece83d'),
    (15, N'设置用户组前台权限', N'Roles/setfrontrolepermission.aspx', 24, 0, 1, '399b2d9c-13ba-5bc2-ae12-88c4d94400ed'),
    (15, N'用户头像管理', N'UserPic/list.aspx', 25, 1, 1, '7f473462-5321-5fab-a63a-6864b8bb0615'),
    (15, N'新增用户头像', N'UserPic/addpic.aspx', 26, 1, 1, '23164769-9698-5d94-b921-5be2fc470f09'),
    (15, N'修改用户头像', N'UserPic/editpic.aspx', 27, 0, 1, 'ba416934-18a5-5217-8e06-85ab01355215'),
    (15, N'自定义字段分类', N'CustomFields/fieldclasslist.aspx', 28, 1, 1, 'bcb9e9ba-a3cb-5858-b3ec-eb1f39e015c5'),
    (15, N'新增自定义字段分类', N'CustomFields/fieldclassadd.aspx', 29, 1, 1, '5033729b-6676-5ad7-8b37-cde8ec79214f'),
    (15, N'修改自定义字段分类', N'CustomFields/fieldclassedit.aspx', 30, 0, 1, 'cec8af6d-dcf8-5e15-a23f-ec9eda19b5d7'),
    (15, N'自定义字段', N'CustomFields/fieldlist.aspx', 31, 0, 1, '49354ecd-9776-56b7-be40-ac2170e785f8'),
    (15, N'新增自定义字段', N'CustomFields/fieldadd.aspx', 32, 0, 1, '03b14121-5cd6-5f53-9551-a9dc52e824a1');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES
    (16, N'收件箱', N'PrivateMessage/messagelist.aspx', 1, 1, 1, 'f1780584-ff35-570b-a4bc-206cf71af3f5'),
    (16, N'发件箱', N'PrivateMessage/messagesendlist.aspx', 2, 1, 1, '15a580c9-ccf4-5699-8e63-b4c389fd7b8a'),
    (16, N'草稿箱', N'PrivateMessage/messagedraft.aspx', 3, 1, 1, '09beb4db-07ff-57b0-aaab-6224d1702cc1'),
    (16, N'发送短消息', N'PrivateMessage/messagesend.aspx', 4, 1, 1, '9cb52ac7-2c55-40db-ab52-36a31766dec8'),
    (16, N'发送草稿', N'PrivateMessage/messagesenddraft.aspx', 5, 0, 1, '0a38d645-0606-5483-a066-afd5c8d61749'),
    (16, N'阅读短消息', N'PrivateMessage/messageview.aspx', 6, 0, 1, '2d2e3045-87e4-5475-a9d9-e8fe31129cd8'),
    (16, N'阅读已发短消息', N'PrivateMessage/messagesendview.aspx', 7, 0, 1, '1abd7874-1944-5f01-92be-19c313dad834'),
    (16, N'下载附件', N'PrivateMessage/dowloadfile.aspx', 8, 0, 1, 'c601be72-a53f-58a3-b2d5-12d788dfb079');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES
    (17, N'基本信息', N'profile/viewbaseinfo.aspx', 1, 1, 1, '6376f444-0611-5a04-b78e-b6c65fdd006d'),
    (17, N'联系信息', N'profile/viewcontactinfo.aspx', 2, 0, 1, 'dee596b7-4140-531f-8c61-57b40f79e3d3'),
    (17, N'详细信息', N'profile/viewdetailinfo.aspx', 3, 0, 1, 'e6694bc9-2915-5e49-a478-d60930c049e0'),
    (17, N'修改基本信息', N'profile/editbaseinfo.aspx', 4, 0, 1, '6c097456-a963-5cc4-a4ea-7f3a3089b6eb'),
    (17, N'修改联系信息', N'profile/editcontactinfo.aspx', 5, 0, 1, '95f54d3d-56fd-5702-a751-abb99a0d00a3'),
    (17, N'修改详细信息', N'profile/editdetailinfo.aspx', 6, 0, 1, 'de91866c-5188-5904-b978-1562409116db'),
    (17, N'修改安全信息', N'profile/editsafeinfo.aspx', 7, 0, 1, '12a58e11-7266-5b3f-b490-2485ebc0166c'),
    (17, N'修改密码', N'profile/editpwd.aspx', 8, 1, 1, 'c6f35e32-3bf6-588b-a21a-03b9bf9f9ca6');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES
    (18, N'设置站点信息', N'Site/sitenow.aspx', 1, 1, 1, '308b8d46-155f-51e9-871a-1ad277d846d0'),
    (18, N'站点管理', N'Site/sitelist.aspx', 2, 1, 1, '197e8c5b-e100-56a7-a1b1-7a9548644330'),
    (18, N'新增站点', N'Site/addsite.aspx', 3, 1, 1, '376fcfa6-a50e-5be4-9d17-723d1ee73e15'),
    (18, N'修改站点', N'Site/updatesite.aspx', 4, 0, 1, '45626fed-3096-51c0-9888-098ec5d69ba1'),
    (18, N'上传附件/图片参数设置', N'Settings/basesetting.aspx', 5, 1, 1, '65929eb3-3f36-5152-836b-082bac7f26aa'),
    (18, N'邮件参数设置', N'Settings/mailsettings.aspx', 6, 1, 1, '3884b9d8-3f1f-5fdf-8641-ce3a0c32040b'),
    (18, N'注册参数设置', N'Settings/registersetting.aspx', 7, 1, 1, 'a24bcb40-4268-5f13-ba8e-551ad7442f3a'),
    (18, N'用户积分参数设置', N'Settings/scoressetting.aspx', 8, 1, 1, 'd5bafd41-23e8-5377-a34e-74a4408c4ab7'),
    (18, N'设置积分', N'Settings/updatescoresetting.aspx', 9, 0, 1, 'ed21e667-7e96-5aaa-9a79-3f0fc5c5bb1d'),
    (18, N'编辑Widget选项', N'Widget/config.aspx', 10, 0, 1, '92ccbdbb-0384-5088-9a48-490831caf75b'),
    (18, N'许可证管理', N'Licence/licenceinfo.aspx', 11, 1, 1, '7f6a975b-b67b-54ec-b325-8cd306122aca'),
    (18, N'申请许可证', N'Licence/requisitionlicence.aspx', 12, 0, 1, 'fa260028-4461-5638-84f5-6cbf6b899f90'),
    (18, N'申请许可证申请码', N'Licence/requisitionnumber.aspx', 13, 0, 1, '4cee4508-0d89-5a0d-8923-e510ff3a285e');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES
    (19, N'后台菜单管理', N'Menu/adminmenulist.aspx', 1, 1, 1, '99c15952-b6eb-5084-9b75-305972b7da9b'),
    (19, N'前台菜单管理', N'Menu/usermenulist.aspx', 2, 1, 1, '1e91eb02-be46-5846-985d-bbce807760f8'),
    (19, N'新增菜单', N'Menu/addmenu.aspx', 3, 0, 1, 'ca928e8c-0054-5d8a-8e1e-5bcf7d53b6e1'),
    (19, N'修改菜单', N'Menu/updatemenu.aspx', 4, 0, 1, '03c05c54-1505-5f4e-bb8a-8d684f9c823c'),
    (19, N'删除菜单', N'Menu/menu.aspx', 5, 0, 1, '6a8584ec-99da-5e50-b0c8-c79f8de411d3'),
    (19, N'菜单详细信息', N'Menu/moduleright.aspx', 6, 0, 1, '5dd252f0-3776-50a1-9621-d246433841bf'),
    (19, N'移动后台菜单', N'Menu/move_admin.aspx', 7, 0, 1, '76a992d3-3d5f-5f47-aae6-e01bef6ef20b'),
    (19, N'移动前台菜单', N'Menu/move_user.aspx', 8, 0, 1, '7194334a-e77c-55ac-9f6b-06bb536b4b59'),
    (19, N'菜单操作项', N'Menu/menuoperationlist.aspx', 9, 0, 1, 'c21ad99b-6028-55f8-ab93-befbb2261fcf'),
    (19, N'菜单操作项详细信息', N'Menu/menuoperationinfo.aspx', 10, 0, 1, 'd275a104-0f85-5961-b0d4-ba2afd4fe40c'),
    (19, N'新增菜单操作项', N'Menu/addmoduleoperation.aspx', 11, 0, 1, 'c4ba501b-40de-5cd7-92bc-dcd463815533'),
    (19, N'修改菜单操作项', N'Menu/updatemoduleoperation.aspx', 12, 0, 1, 'f87db900-fd67-5150-82dc-9c64630d9224'),
    (19, N'后台快捷方式菜单管理', N'Menu/adminshortcutlist.aspx', 13, 1, 1, '61c11a87-30db-5469-962c-5a077bd6f265'),
    (19, N'前台快捷方式菜单管理', N'Menu/usershortcutlist.aspx', 14, 1, 1, '69e16527-f663-5f68-9479-a6a707d175cc'),
    (19, N'快捷方式管理', N'Menu/proprtyshortcut.aspx', 15, 1, 1, '30373866-89fe-5061-a442-e5a2131da045'),
    (19, N'新增快捷方式', N'Menu/adminaddshortcut.aspx', 16, 0, 1, '20a51ad4-8bd8-50d6-84bb-71deee6a224e'),
    (19, N'修改快捷方式', N'Menu/updateshortcut.aspx', 17, 0, 1, '2619d867-e92b-5070-a194-ff2ace3eda20'),
    (19, N'快捷方式详细信息', N'Menu/shortcutinfo.aspx', 18, 0, 1, '770b7da1-aba4-5efb-a063-7b8ee67cf454');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES
    (20, N'用户日志管理', N'Log/userlog.aspx', 1, 1, 1, '70e499e1-77a7-5e59-9bc2-07535ed1c6b2'),
    (20, N'查看用户日志', N'Log/viewuserloginfo.aspx', 2, 0, 1, '64265ac1-d5fd-58ae-b86e-fee3e5ec49b5'),
    (20, N'系统日志管理', N'Log/systemlog.aspx', 3, 1, 1, '44a21019-1852-5f6b-9364-15fa5dcb099a'),
    (20, N'查看系统日志', N'Log/viewsysloginfo.aspx', 4, 0, 1, '4f7e93cb-e41c-5ca5-9461-5fa1097b6218'),
    (20, N'缓存管理', N'CacheManage/cache.aspx', 5, 1, 1, '120aee23-1658-5ed4-bfa6-3a44b263a3bb'),
    (20, N'服务器参数', N'Tools/serverparameter.aspx', 6, 1, 1, 'bda6d1ec-420d-5072-b759-a3d1b3fdb18b'),
    (20, N'重启应用程序池', N'Tools/resetAppPool.aspx', 7, 1, 1, '53c571d6-df99-5db0-b9eb-b3cd3c42b685');
INSERT INTO [tordevik_ModuleOperations] ([ModuleId], [OperationCode], [OperationName], [Description], [ResGuid])
    SELECT [ModuleId], N'AddToSpecial', N'添加到专题', N'把文章放入专题', CASE [NavigateUrl] WHEN N'News/addnews.aspx' THEN 'd2dd2ed4-f7b5-4219-b4f9-bf8e3968db4a'
        WHEN N'News/addtitlenews.aspx' THEN '8b3e925b-611e-49fc-8e18-59dd38d0f360' ELSE 'd3a38d2e-b704-459d-97c4-f05a79b1cda3' END
    FROM [tordevik_Modules] WHERE [NavigateUrl] IN (N'News/addnews.aspx', N'News/addtitlenews.aspx', N'News/updatenews.aspx') ORDER BY [ModuleId];
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES
    (21, N'收件箱', N'member/message/inbox.aspx', 1, 1, 0, '15d61006-b994-5959-b198-9cc3bab87bd3'),
    (21, N'发件箱', N'member/message/outbox.aspx', 2, 1, 0, 'acc60e36-c88e-59f8-b044-b5a8b026d8ca'),
    (21, N'草稿箱', N'member/message/draftbox.aspx', 3, 1, 0, 'd8d727fd-28ef-55da-bb30-d725c7e42567'),
    (21, N'发送短消息', N'member/message/sendmessage.aspx', 4, 1, 0, 'fb439815-48cf-585e-b392-5a96b14059c5'),
    (21, N'发送草稿', N'member/message/editmessage.aspx', 5, 0, 0, '6f221344-c2ef-5374-89d4-c3ab9d4c6356'),
    (21, N'阅读短消息', N'member/message/viewmessage.aspx', 6, 0, 0, 'ccfe0956-ae67-5188-b9d5-20d6331f7bb0'),
    (21, N'下载附件', N'member/message/downloadfile.aspx', 7, 0, 0, '2f386cb0-9312-53ab-9a9c-a4494965358d');
INSERT INTO [tordevik_Modules] ([ParentId], [ModuleName], [NavigateUrl], [ShowOrder], [ModuleState], [IsAdminModule], [ResGuid]) VALUES
    (22, N'修改密码', N'member/profile/changepassword.aspx', 1, 1, 0, '833b1834-401a-5bb6-9950-e2cd9bf045b3');
GO
-- System: the site's settings (a text value a key, "page.ControlID", kept by the admin's Settings pages) and the templates' constants
CREATE TABLE [tordevik_Settings] (
    [SettingKey] nvarchar(100) NOT NULL PRIMARY KEY,
    [SettingValue] ntext NOT NULL
)
GO
-- The registration settings of a new site (admin/Settings/registersetting.aspx): registration and sign-in open, the code asked at both
INSERT INTO [tordevik_Settings] ([SettingKey], [SettingValue]) VALUES
    (N'registersetting.RadioButtonListAllowRegister', N'1'), (N'registersetting.RadioButtonListAllowLogin', N'1'), (N'registersetting.CheckBoxListAllowFields', N''),
    (N'registersetting.txtPort', N'10'), (N'registersetting.txtFailedCountMinutes', N'30'), (N'registersetting.txtMaxFailedPasswordCount', N'5'), (N'registersetting.txtMaxAsking', N'3'),
    (N'registersetting.chkReEmail', N'False'), (N'registersetting.chkActiveEmail', N'False'), (N'registersetting.chkRequireCodeWhenRegister', N'True'),
    (N'registersetting.chkRequireCodeWhenLogin', N'True'), (N'registersetting.chkEnableAsking', N'False'), (N'registersetting.txtPasswordLenth', N'6'),
    (N'registersetting.drpPasswordType', N'哈希'), (N'registersetting.drpPasswordFormat', N'SHA1加密');
GO
CREATE TABLE [tordevik_Variables] (
    [VariableId] int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ParentId] int NOT NULL,
    [VariableName] nvarchar(50) NOT NULL,
    [IsParent] bit NOT NULL,
    [Content] ntext NOT NULL,
    [Description] nvarchar(256) NOT NULL
)
GO
