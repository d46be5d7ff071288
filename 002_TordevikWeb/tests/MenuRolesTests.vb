''' <summary>The roles (admin/Roles: list, add, edit, delete, rights) and the menus (admin/Menu).</summary>
<Collection("site")>
Public Class MenuRolesTests

    ''' <summary>
    ''' The one InstalledSite that xUnit builds for the "site" collection and hands to each test
    ''' class in it. Every test here works on that one installed database, so each test makes its
    ''' own names from a new Guid, and rows from other tests may already be there.
    ''' </summary>
    Private ReadOnly site As InstalledSite

    ''' <summary>
    ''' xUnit passes in the shared collection fixture. Because the installer has already run by now,
    ''' every test can sign in as the administrator straight away.
    ''' </summary>
    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    <Fact>
    Public Sub RoleIsAddedEditedAndDeleted()
        ' A new signed-in session for each test, so no test inherits another's last page.
        Dim client = site.AdminClient()
        ' "N" formats the Guid as 32 hex digits without dashes, and the first 8 are kept, giving a
        ' name such as "role3f2a9c1b" that no earlier run left in the shared database.
        Dim name = "role" & Guid.NewGuid().ToString("N").Substring(0, 8)
        client.Get("admin/Roles/add.aspx")
        ' The form's "isManage" box is sent as "on", as a browser sends a checked box with no
        ' value; the query below expects it stored as IsAdminRole = 1.
        Dim html = client.PostBack("admin/Roles/add.aspx", New Dictionary(Of String, String) From {{"txtRoleName", name}, {"txtDescrible", "editors"}, {"isManage", "on"}}, "btnOk")
        Assert.EndsWith("/admin/Roles/list.aspx", client.LastUrl)
        Assert.Contains(">" & name & "<", html)
        ' SQLite returns the id as a 64-bit integer, so CInt narrows it for the URLs built below.
        ' The query also checks that the description was saved with the role.
        Dim roleId = CInt(site.Scalar("SELECT RoleId FROM tordevik_Roles WHERE RoleName = @p0 AND Description = 'editors' AND IsAdminRole = 1", name))

        client.Get("admin/Roles/add.aspx")
        ' A name of one space fails the page's validation and shows in its error list. The address
        ' below shows no redirect took place.
        Assert.Contains("<li>用户组名称不能为空</li>", client.PostBack("admin/Roles/add.aspx", New Dictionary(Of String, String) From {{"txtRoleName", " "}}, "btnOk"))
        Assert.EndsWith("/admin/Roles/add.aspx", client.LastUrl)
        ' A second role with the same name goes to the message dialog instead of the list, and the
        ' count below shows no second row was written.
        Assert.Contains("用户组名称已经存在", client.PostBack("admin/Roles/add.aspx", New Dictionary(Of String, String) From {{"txtRoleName", name}}, "btnOk"))
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Assert.Equal(1L, site.Scalar("SELECT COUNT(*) FROM tordevik_Roles WHERE RoleName = @p0", name))
        ' The name check page answers with exactly the text "true" for a name that is already
        ' taken.
        Assert.Equal("true", client.Get("admin/Roles/checkrolename.aspx?rolename=" & name))

        Assert.Contains("value=""" & name & """", client.Get("admin/Roles/edit.aspx?roleid=" & roleId))
        ' Role 1 is a role the install leaves behind; its name is read from the database instead
        ' of being written out here.
        Dim administrators = CStr(site.Scalar("SELECT RoleName FROM tordevik_Roles WHERE RoleId = 1"))
        ' Renaming to another role's name is refused, and the next assert shows the stored name
        ' unchanged.
        Assert.Contains("用户组名已经存在", client.PostBack("admin/Roles/edit.aspx?roleid=" & roleId, New Dictionary(Of String, String) From {{"txtRoleName", administrators}}, "btnOk"))
        Assert.Equal(name, site.Scalar("SELECT RoleName FROM tordevik_Roles WHERE RoleId = @p0", roleId))
        ' The edit form is loaded again before the valid post, so that post starts from the edit
        ' page itself and not from the refusal.
        client.Get("admin/Roles/edit.aspx?roleid=" & roleId)
        client.PostBack("admin/Roles/edit.aspx?roleid=" & roleId, New Dictionary(Of String, String) From {{"txtRoleName", name & "x"}, {"txtDescrible", "writers"}}, "btnOk")
        Assert.EndsWith("/admin/Roles/list.aspx", client.LastUrl)
        Assert.Equal(1L, site.Scalar("SELECT COUNT(*) FROM tordevik_Roles WHERE RoleId = @p0 AND RoleName = @p1 AND Description = 'writers'", roleId, name & "x"))

        ' Target narrows the list to the first table row that shows the renamed role and returns
        ' that row's delete link target. The post sends no changed fields, only that event target.
        html = client.PostBack("admin/Roles/list.aspx", Nothing, eventTarget:=Target(client.Get("admin/Roles/list.aspx"), "LinkDelete", ">" & name & "x<"))
        Assert.DoesNotContain(">" & name & "x<", html)
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_Roles WHERE RoleId = @p0", roleId))
        ' Role 1 is still there, so the delete removed only the row that was clicked.
        Assert.Equal(1L, site.Scalar("SELECT COUNT(*) FROM tordevik_Roles WHERE RoleId = 1"))
    End Sub

    <Fact>
    Public Sub RoleGetsTheRightsOfTheCheckedPages()
        Dim client = site.AdminClient()
        Dim name = "role" & Guid.NewGuid().ToString("N").Substring(0, 8)
        client.Get("admin/Roles/add.aspx")
        ' "isManage" makes this an administrator role. The rights link test shows that only such
        ' roles get the back-office rights page used below.
        client.PostBack("admin/Roles/add.aspx", New Dictionary(Of String, String) From {{"txtRoleName", name}, {"isManage", "on"}}, "btnOk")
        Dim roleId = CInt(site.Scalar("SELECT RoleId FROM tordevik_Roles WHERE RoleName = @p0", name))
        ' The module ids of the two back-office pages, in the order list then add; they are looked
        ' up by URL because the install assigns them.
        Dim pageIds = {"Roles/list.aspx", "Roles/add.aspx"}.Select(Function(url) CInt(site.Scalar("SELECT ModuleId FROM tordevik_Modules WHERE NavigateUrl = @p0", url))).ToArray()

        Dim path = "admin/Roles/setrolepermission.aspx?roleid=" & roleId
        Dim html = client.Get(path)
        ' A new role starts with no page checked anywhere on the rights page.
        Assert.DoesNotContain("checked", html)
        ' Two checked boxes under one name arrive at ASP.NET as one comma-joined value, so the ids
        ' are joined the same way, e.g. "12,13".
        client.PostBack(path, New Dictionary(Of String, String) From {{"moduleId", String.Join(",", pageIds)}}, eventTarget:=Target(html, "btnOk"))
        Assert.EndsWith("/admin/Roles/list.aspx", client.LastUrl)
        Assert.Equal(2L, site.Scalar("SELECT COUNT(*) FROM tordevik_ModulesInRoles WHERE RoleId = @p0 AND ModuleId IN (@p1, @p2)", roleId, pageIds(0), pageIds(1)))
        ' After reloading, the add page's box is shown checked for this role.
        Assert.Contains("value=""" & pageIds(1) & """ checked=""checked""", client.Get(path))

        ' A user of the role (made and put in it through the users' pages) gets those pages in the left tree, and no other.
        client.Get("admin/Users/adduser.aspx")
        ' A user with the role's name is made through the users' pages, so that the menu tree is
        ' seen from a user who is not the administrator.
        client.PostBack("admin/Users/adduser.aspx", New Dictionary(Of String, String) From {
            {"txtUserName", name}, {"txtPassword", "User-Pass-1"}, {"txtRePassword", "User-Pass-1"}, {"txtEmail", name & "@example.com"},
            {"txtSafeEmail", ""}, {"txtPasswordQuestion", "q"}, {"txtPasswordAnswer", "a"}, {"rblIsApproved", "0"}}, "btnOk")
        Dim inRoles = "admin/Users/setuserinroles.aspx?userId=" & site.Scalar("SELECT UserId FROM tordevik_Users WHERE UserName = @p0", name).ToString()
        ' Finds the full name of the role list's check box whose value is this role's id, e.g. one
        ' ending in "chkListBack$3". Posting the id under that name checks it.
        Dim box = Regex.Match(client.Get(inRoles), "name=""([^""]*chkListBack\$\d+)"" value=""" & roleId & """").Groups(1).Value
        client.PostBack(inRoles, New Dictionary(Of String, String) From {{box, roleId.ToString()}}, "btnOk")
        ' A separate session, so the administrator's sign-in does not carry over.
        Dim user As New SiteClient()
        ShellTests.SignIn(user, name, "User-Pass-1", Function(code) code)
        Dim tree = user.Get("admin/left.aspx")
        ' The tree's links call go('...') with the quotes HTML-encoded as &#39;. Sorting makes the
        ' check depend only on which pages appear, and it requires exactly the two granted ones.
        Assert.Equal({"Roles/add.aspx", "Roles/list.aspx"}, Regex.Matches(tree, "javascript:go\(&#39;([^&]+)&#39;").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).OrderBy(Function(url) url))
        user.Get("admin/Roles/list.aspx")
        Assert.EndsWith("/admin/Roles/list.aspx", user.LastUrl)
        ' The edit page was not granted, so the user is sent to the message dialog instead.
        user.Get("admin/Roles/edit.aspx?roleid=" & roleId)
        Assert.Contains("/admin/Dialog/message.aspx", user.LastUrl)
    End Sub

    <Fact>
    Public Sub RightsLinkOpensTheRightsPageOfTheRolesKind()
        Dim client = site.AdminClient()
        Dim name = "role" & Guid.NewGuid().ToString("N").Substring(0, 8)
        client.Get("admin/Roles/add.aspx")
        ' This role is made without "isManage", so it is not an administrator role.
        client.PostBack("admin/Roles/add.aspx", New Dictionary(Of String, String) From {{"txtRoleName", name}}, "btnOk")
        ' Clicks the rights link in this role's row. The next assert expects the front-end rights
        ' page for this role's id.
        client.PostBack("admin/Roles/list.aspx", Nothing, eventTarget:=Target(client.Get("admin/Roles/list.aspx"), "linkPermission", ">" & name & "<"))
        Assert.EndsWith("/admin/Roles/setfrontrolepermission.aspx?roleid=" & site.Scalar("SELECT RoleId FROM tordevik_Roles WHERE RoleName = @p0", name).ToString(), client.LastUrl)
        ' The same link on role 1's row leads to the back-office rights page, so the page depends
        ' on the role's kind.
        client.PostBack("admin/Roles/list.aspx", Nothing, eventTarget:=Target(client.Get("admin/Roles/list.aspx"), "linkPermission", ">" & site.Scalar("SELECT RoleName FROM tordevik_Roles WHERE RoleId = 1").ToString() & "<"))
        Assert.EndsWith("/admin/Roles/setrolepermission.aspx?roleid=1", client.LastUrl)
    End Sub

    ''' <summary>Adds a row to a menu through addmenu.aspx at <paramref name="path"/>; its id.</summary>
    Friend Function AddMenu(client As SiteClient, path As String, name As String, url As String, Optional showOrder As String = "0") As Integer
        ' The form is loaded before posting. "rad_1" and "radModuleStateYes" are the values the
        ' form's radio buttons post. The id is then found by name, which relies on names being
        ' unique per test.
        client.Get(path)
        client.PostBack(path, New Dictionary(Of String, String) From {{"txtMenuName", name}, {"txtNavigateUrl", url}, {"txtShowOrder", showOrder}, {"ModuleType", "rad_1"}, {"ModuleState", "radModuleStateYes"}}, "btnOk")
        Return CInt(site.Scalar("SELECT ModuleId FROM tordevik_Modules WHERE ModuleName = @p0", name))
    End Function

    <Fact>
    Public Sub AdminMenuRowIsAddedEditedShownMovedAndDeleted()
        Dim client = site.AdminClient()
        Dim name = "menu" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' moduleId=0 adds a top-level row, and optionType=admin puts it in the back-office menu.
        ' The assert below checks both as ParentId = 0 and IsAdminModule = 1.
        Dim add = "admin/Menu/addmenu.aspx?moduleId=0&optionType=admin&returnUrl=adminmenulist.aspx"
        client.Get(add)
        ' Without a link address the page's validation refuses the row, so nothing is added before
        ' AddMenu runs.
        Assert.Contains("<li>链接地址不能为空。</li>", client.PostBack(add, New Dictionary(Of String, String) From {{"txtMenuName", name}, {"ModuleType", "rad_1"}, {"ModuleState", "radModuleStateYes"}}, "btnOk"))
        Dim id = AddMenu(client, add, name, "Test/page.aspx")
        Assert.EndsWith("/admin/Menu/adminmenulist.aspx", client.LastUrl)
        ' The radio values are stored as ModuleType = 1 and ModuleState = 1, and the row opens in
        ' the "mainFrame" target.
        Assert.Equal(1L, site.Scalar("SELECT COUNT(*) FROM tordevik_Modules WHERE ModuleId = @p0 AND ParentId = 0 AND IsAdminModule = 1 AND ModuleState = 1 AND ModuleType = 1 AND Target = 'mainFrame'", id))
        Assert.Contains(">" & name & "<", client.Get("admin/Menu/adminmenulist.aspx"))

        Dim update = "admin/Menu/updatemenu.aspx?moduleId=" & id & "&returnUrl=adminmenulist.aspx"
        Assert.Contains("value=""" & name & """", client.Get(update))
        client.PostBack(update, New Dictionary(Of String, String) From {{"txtMenuName", name & "x"}, {"ModuleType", "rad_1"}, {"ModuleState", "radModuleStateNo"}}, "btnOk")
        Assert.EndsWith("/admin/Menu/adminmenulist.aspx", client.LastUrl)
        ' The name and the state have changed, and NavigateUrl, which was not among the changes,
        ' is still "Test/page.aspx".
        Assert.Equal(1L, site.Scalar("SELECT COUNT(*) FROM tordevik_Modules WHERE ModuleId = @p0 AND ModuleName = @p1 AND ModuleState = 0 AND ModuleType = 0 AND NavigateUrl = 'Test/page.aspx'", id, name & "x"))
        Dim details = client.Get("admin/Menu/moduleright.aspx?moduleId=" & id)
        Assert.Contains(">" & name & "x<", details)
        Assert.Contains(">附加菜单<", details)

        ' The id of the top-level group with that name, which is used as the new parent.
        Dim groupId = CInt(site.Scalar("SELECT ModuleId FROM tordevik_Modules WHERE ModuleName = '菜单管理' AND ParentId = 0"))
        client.Get("admin/Menu/move_admin.aspx")
        ' On the move page, the left list picks the row to move and the right list picks its new
        ' parent.
        client.PostBack("admin/Menu/move_admin.aspx", New Dictionary(Of String, String) From {{"leftMenuList", id.ToString()}, {"rightMenuList", groupId.ToString()}}, "btnMove")
        ' SQLite returns ParentId as a 64-bit integer, so the group id is widened with CLng for
        ' the comparison.
        Assert.Equal(CLng(groupId), site.Scalar("SELECT ParentId FROM tordevik_Modules WHERE ModuleId = @p0", id))

        ' A plain GET with type=deletemenu deletes the listed ids, then redirects to returnUrl.
        client.Get("admin/Menu/menu.aspx?type=deletemenu&menuIdList=" & id & "&returnUrl=adminmenulist.aspx")
        Assert.EndsWith("/admin/Menu/adminmenulist.aspx", client.LastUrl)
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_Modules WHERE ModuleId = @p0", id))
    End Sub

    <Fact>
    Public Sub MenuRowsShowInTheirOrderAndCheckedOnesAreDeleted()
        Dim client = site.AdminClient()
        Dim name = "menu" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim id = AddMenu(client, "admin/Menu/addmenu.aspx?moduleId=0&optionType=admin&returnUrl=adminmenulist.aspx", name, "Test/a.aspx")
        ' Two children with ShowOrder 2 and then 1, so they are added in the reverse of the order
        ' they should be shown in.
        Dim child = AddMenu(client, "admin/Menu/addmenu.aspx?moduleId=" & id & "&returnUrl=adminmenulist.aspx", name & "c", "Test/b.aspx", "2")
        AddMenu(client, "admin/Menu/addmenu.aspx?moduleId=" & id & "&returnUrl=adminmenulist.aspx", name & "d", "Test/c.aspx", "1")
        Dim html = client.Get("admin/Menu/adminmenulist.aspx")
        ' "d" (order 1) is listed before "c" (order 2), so rows are shown by ShowOrder and not in
        ' the order they were added.
        Assert.Matches(">" & name & "d<[\s\S]*>" & name & "c<", html)
        ' The left tree under this group lists the children in the same order: Test/c.aspx and
        ' then Test/b.aspx.
        Assert.Equal({"Test/c.aspx", "Test/b.aspx"}, Regex.Matches(client.Get("admin/left.aspx?id=" & id), "javascript:go\(&#39;([^&]+)&#39;").Cast(Of Match)().Select(Function(m) m.Groups(1).Value))
        ' Posts the parent's id as the checked "moduleId" box, together with the first delete
        ' button on the page.
        html = client.PostBack("admin/Menu/adminmenulist.aspx", New Dictionary(Of String, String) From {{"moduleId", id.ToString()}}, eventTarget:=Target(html, "LinkButtonDelete"))
        Assert.DoesNotContain(">" & name, html)
        ' Deleting the parent also removed its child.
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_Modules WHERE ModuleId IN (@p0, @p1)", id, child))
    End Sub

    <Fact>
    Public Sub HiddenGroupLeavesTheMenusWithItsPages()
        Dim client = site.AdminClient()
        Dim name = "menu" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim group = AddMenu(client, "admin/Menu/addmenu.aspx?moduleId=0&optionType=admin&returnUrl=adminmenulist.aspx", name, "Test/a.aspx")
        ' The children's URLs include the unique name, so each can be found in the rendered menus.
        AddMenu(client, "admin/Menu/addmenu.aspx?moduleId=" & group & "&returnUrl=adminmenulist.aspx", name & "c", "Test/" & name & ".aspx")
        Dim front = AddMenu(client, "admin/Menu/addmenu.aspx?moduleId=0&optionType=user&returnUrl=usermenulist.aspx", name & "f", "member/a.aspx")
        AddMenu(client, "admin/Menu/addmenu.aspx?moduleId=" & front & "&returnUrl=usermenulist.aspx", name & "fc", "member/" & name & ".aspx")
        ' The back-office top and left frames and the member home page joined into one text,
        ' fetched again each time it is called.
        Dim menus = Function() client.Get("admin/top.aspx") & client.Get("admin/left.aspx") & client.Get("member/default.aspx")
        ' Before hiding, the group's name, its child's link and the front child's link all appear,
        ' in that order, across the three pages.
        Assert.Matches(">" & name & "<[\s\S]*Test/" & name & ".aspx[\s\S]*member/" & name & ".aspx", menus())
        ' type=loc with a comma list sets ModuleState to 0 on both groups, and the next assert
        ' checks it.
        client.Get("admin/Menu/menu.aspx?type=loc&menuIdList=" & group & "," & front)
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_Modules WHERE ModuleId IN (@p0, @p1) AND ModuleState = 1", group, front))
        ' Only the groups were hidden, yet their children's links are gone from every page as
        ' well.
        Assert.DoesNotContain(name, menus())
    End Sub

    <Fact>
    Public Sub FrontMenuRowIsAddedMovedAndGivenToARole()
        Dim client = site.AdminClient()
        Dim name = "front" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' The add-root button redirects to the add form for a top-level front-end row.
        client.PostBack("admin/Menu/usermenulist.aspx", Nothing, eventTarget:=Target(client.Get("admin/Menu/usermenulist.aspx"), "btnAddRoot"))
        Assert.Contains("/admin/Menu/addmenu.aspx?moduleId=0&optionType=user", client.LastUrl)
        ' The redirect address minus SiteClient.BaseUrl gives the relative path that AddMenu loads
        ' and posts.
        Dim root = AddMenu(client, client.LastUrl.Substring(SiteClient.BaseUrl.Length), name, "member/a.aspx")
        Dim child = AddMenu(client, "admin/Menu/addmenu.aspx?moduleId=" & root & "&returnUrl=usermenulist.aspx", name & "c", "member/b.aspx")
        Assert.EndsWith("/admin/Menu/usermenulist.aspx", client.LastUrl)
        Assert.Equal(2L, site.Scalar("SELECT COUNT(*) FROM tordevik_Modules WHERE ModuleId IN (@p0, @p1) AND IsAdminModule = 0", root, child))
        Assert.Contains(">" & name & "c<", client.Get("admin/Menu/usermenulist.aspx"))

        client.Get("admin/Menu/move_user.aspx")
        ' A parent of "0" moves the child to the top level.
        client.PostBack("admin/Menu/move_user.aspx", New Dictionary(Of String, String) From {{"leftMenuList", child.ToString()}, {"rightMenuList", "0"}}, "btnMove")
        Assert.Equal(0L, site.Scalar("SELECT ParentId FROM tordevik_Modules WHERE ModuleId = @p0", child))

        Dim path = "admin/Roles/setfrontrolepermission.aspx?roleid=1"
        client.PostBack(path, New Dictionary(Of String, String) From {{"moduleId", child.ToString()}}, eventTarget:=Target(client.Get(path), "btnOk"))
        Assert.Equal(1L, site.Scalar("SELECT COUNT(*) FROM tordevik_ModulesInRoles WHERE RoleId = 1 AND ModuleId = @p0", child))
        ' The rights page shows the moved row's box checked, with its name right after the box.
        Assert.Contains("value=""" & child & """ checked=""checked"" />" & name & "c", client.Get(path))
    End Sub

    <Fact>
    Public Sub MenuOperationIsAddedEditedShownGivenToARoleAndDeleted()
        Dim client = site.AdminClient()
        ' The operation is attached to the module of the role list page that the install made.
        Dim moduleId = CInt(site.Scalar("SELECT ModuleId FROM tordevik_Modules WHERE NavigateUrl = 'Roles/list.aspx'"))
        Dim code = "op" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim list = "admin/Menu/menuoperationlist.aspx?moduleId=" & moduleId
        ' The add button redirects to the add form for this module, which the next assert checks
        ' exactly.
        client.PostBack(list, Nothing, eventTarget:=Target(client.Get(list), "btnAdd"))
        Dim add = client.LastUrl.Substring(SiteClient.BaseUrl.Length)
        Assert.Equal("admin/Menu/addmoduleoperation.aspx?moduleId=" & moduleId, add)
        ' A code without a name is refused by validation.
        Assert.Contains("<li>操作类型名称不能为空。</li>", client.PostBack(add, New Dictionary(Of String, String) From {{"txtOperationCode", code}}, "btnOk"))
        Dim html = client.PostBack(add, New Dictionary(Of String, String) From {{"txtOperationName", "Export"}, {"txtOperationCode", code}, {"txtDescription", "exports rows"}}, "btnOk")
        Assert.EndsWith("/" & list, client.LastUrl)
        Assert.Contains(">" & code & "<", html)
        Dim id = CInt(site.Scalar("SELECT OperationId FROM tordevik_ModuleOperations WHERE ModuleId = @p0 AND OperationCode = @p1 AND OperationName = 'Export'", moduleId, code))

        Dim update = "admin/Menu/updatemoduleoperation.aspx?operationId=" & id
        Assert.Contains("value=""Export""", client.Get(update))
        client.PostBack(update, New Dictionary(Of String, String) From {{"txtOperationName", "Print"}, {"txtDescription", "prints rows"}}, "btnOk")
        Assert.EndsWith("/" & list, client.LastUrl)
        Dim info = client.Get("admin/Menu/menuoperationinfo.aspx?operationId=" & id)
        Assert.Contains(">Print<", info)
        Assert.Contains(">prints rows<", info)

        Dim path = "admin/Roles/setrolepermission.aspx?roleid=1"
        ' Grants the new operation to role 1 on the back-office rights page by posting its id as
        ' the "operationId" box.
        client.PostBack(path, New Dictionary(Of String, String) From {{"operationId", id.ToString()}}, eventTarget:=Target(client.Get(path), "btnOk"))
        Assert.Equal(1L, site.Scalar("SELECT COUNT(*) FROM tordevik_OperationsInRoles WHERE RoleId = 1 AND OperationId = @p0", id))
        Assert.Contains("value=""" & id & """ checked=""checked"" />Print", client.Get(path))

        ' Clicks the delete button in the row that shows this operation's code.
        html = client.PostBack(list, Nothing, eventTarget:=Target(client.Get(list), "btnDel", ">" & code & "<"))
        Assert.DoesNotContain(">" & code & "<", html)
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_ModuleOperations WHERE OperationId = @p0", id))
        ' Deleting the operation also removed the rights rows that referred to it.
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_OperationsInRoles WHERE OperationId = @p0", id))
    End Sub

    ''' <summary>Adds a shortcut through the list's add button; its id.</summary>
    Friend Function AddShortcut(client As SiteClient, list As String, name As String) As Integer
        ' Each list's add button leads to the add form for that list's kind of shortcut. The URL
        ' and ShowOrder are fixed, and the id is found by the unique name.
        client.PostBack(list, Nothing, eventTarget:=Target(client.Get(list), "btnAdd"))
        Dim add = client.LastUrl.Substring(SiteClient.BaseUrl.Length)
        client.PostBack(add, New Dictionary(Of String, String) From {{"txtShortcutName", name}, {"txtNavigateUrl", "News/newslist.aspx"}, {"ShowOrder", "3"}}, "btnOk")
        Return CInt(site.Scalar("SELECT ShortcutId FROM tordevik_Shortcuts WHERE ShortcutName = @p0", name))
    End Function

    <Fact>
    Public Sub AdminShortcutIsAddedSearchedEditedShownAndDeleted()
        Dim client = site.AdminClient()
        Dim name = "sc" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' A local constant, so it can be used in the path comparisons below.
        Const List = "admin/Menu/adminshortcutlist.aspx"
        client.PostBack(List, Nothing, eventTarget:=Target(client.Get(List), "btnAdd"))
        Dim add = client.LastUrl.Substring(SiteClient.BaseUrl.Length)
        Assert.Equal("admin/Menu/adminaddshortcut.aspx?addType=admin&returnUrl=adminshortcutlist.aspx", add)
        Assert.Contains("<li>名称不能为空。</li>", client.PostBack(add, New Dictionary(Of String, String) From {{"txtNavigateUrl", "x.aspx"}}, "btnOk"))
        Dim id = AddShortcut(client, List, name)
        Assert.EndsWith("/" & List, client.LastUrl)
        ' The shortcut is stored with type "admin", is owned by the signed-in administrator, and
        ' keeps the posted ShowOrder 3.
        Assert.Equal(1L, site.Scalar("SELECT COUNT(*) FROM tordevik_Shortcuts WHERE ShortcutId = @p0 AND ShortcutType = 'admin' AND Creator = @p1 AND ShowOrder = 3 AND Target = 'mainFrame'", id, site.AdminName))
        Dim other = AddShortcut(client, List, name & "other")

        client.Get(List)
        ' For a name such as "sc1a2b3c4d" the search text is "sc1a2b3c4do", which appears in
        ' "sc1a2b3c4dother" but not in "sc1a2b3c4d", so only the second shortcut is found.
        Dim found = client.PostBack(List, New Dictionary(Of String, String) From {{"txtSearch", name & "o"}}, "btnSearch")
        Assert.Contains(">" & name & "other<", found)
        Assert.DoesNotContain(">" & name & "<", found)

        Dim update = "admin/Menu/updateshortcut.aspx?shortcutId=" & id & "&updateType=admin&returnUrl=adminshortcutlist.aspx"
        Assert.Contains("value=""" & name & """", client.Get(update))
        client.PostBack(update, New Dictionary(Of String, String) From {{"txtShortcutName", name & "x"}, {"txtNavigateUrl", "Roles/list.aspx"}}, "btnOk")
        Assert.EndsWith("/" & List, client.LastUrl)
        Dim info = client.Get("admin/Menu/shortcutinfo.aspx?shortcutId=" & id & "&returnUrl=adminshortcutlist.aspx")
        Assert.Contains(">" & name & "x<", info)
        Assert.Contains(">Roles/list.aspx<", info)

        ' Deletes the first shortcut by GET, like the menu delete.
        client.Get("admin/Menu/menu.aspx?type=deleteshortcut&menuIdList=" & id & "&returnUrl=adminshortcutlist.aspx")
        Assert.EndsWith("/" & List, client.LastUrl)
        Dim html = client.Get(List)
        ' Cuts the list at each row start and keeps the piece that shows the second shortcut, so
        ' the check box found next is the one in that row.
        Dim box = Regex.Split(html, "<tr").First(Function(r) r.Contains(">" & name & "other<"))
        ' Checks that row's box and posts the list's "btnUnLock" target, which deletes the checked
        ' shortcut.
        html = client.PostBack(List, New Dictionary(Of String, String) From {{Regex.Match(box, "name=""([^""]*CheckBox1)""").Groups(1).Value, "on"}}, eventTarget:=Target(html, "btnUnLock"))
        ' The ">" + name prefix matches both shortcuts, so neither may be listed.
        Assert.DoesNotContain(">" & name, html)
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_Shortcuts WHERE ShortcutId IN (@p0, @p1)", id, other))
    End Sub

    <Fact>
    Public Sub FrontAndOwnShortcutsAreListedApart()
        Dim client = site.AdminClient()
        Dim name = "sc" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' Added from the front-end list, so the shortcut is stored with type "user".
        Dim front = AddShortcut(client, "admin/Menu/usershortcutlist.aspx", name & "front")
        Assert.EndsWith("/admin/Menu/usershortcutlist.aspx", client.LastUrl)
        ' Added from the list of the user's own shortcuts, so it is stored with type "me".
        Dim own = AddShortcut(client, "admin/Menu/proprtyshortcut.aspx", name & "own")
        Assert.EndsWith("/admin/Menu/proprtyshortcut.aspx", client.LastUrl)
        Assert.Equal("user", site.Scalar("SELECT ShortcutType FROM tordevik_Shortcuts WHERE ShortcutId = @p0", front))
        Assert.Equal("me", site.Scalar("SELECT ShortcutType FROM tordevik_Shortcuts WHERE ShortcutId = @p0", own))
        ' Each list shows only its own type; the back-office list, checked last, shows neither of
        ' them.
        Dim html = client.Get("admin/Menu/proprtyshortcut.aspx")
        Assert.Contains(">" & name & "own<", html)
        Assert.DoesNotContain(">" & name & "front<", html)
        html = client.Get("admin/Menu/usershortcutlist.aspx")
        Assert.Contains(">" & name & "front<", html)
        Assert.DoesNotContain(">" & name & "own<", html)
        Assert.DoesNotContain(">" & name, client.Get("admin/Menu/adminshortcutlist.aspx"))
    End Sub

End Class
