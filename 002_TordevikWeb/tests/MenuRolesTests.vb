''' <summary>The roles (admin/Roles: list, add, edit, delete, rights) and the menus (admin/Menu).</summary>
<Collection("site")>
Public Class MenuRolesTests

    Private ReadOnly site As InstalledSite

    Public Sub New(site As InstalledSite)
        Me.site = site
    End Sub

    ''' <summary>The event target of the (first) link button <paramref name="id"/> in <paramref name="html"/>.</summary>
    Private Shared Function Target(html As String, id As String) As String
        Return Regex.Match(html, "__doPostBack\(&#39;([^&]*\$" & id & ")&#39;").Groups(1).Value
    End Function

    ''' <summary>The event target of the link button <paramref name="id"/> in the row that shows <paramref name="text"/>.</summary>
    Private Shared Function RowButton(html As String, text As String, id As String) As String
        Return Target(Regex.Split(html, "<tr").First(Function(r) r.Contains(">" & text & "<")), id)
    End Function

    <Fact>
    Public Sub RoleIsAddedEditedAndDeleted()
        Dim client = site.AdminClient()
        Dim name = "role" & Guid.NewGuid().ToString("N").Substring(0, 8)
        client.Get("admin/Roles/add.aspx")
        Dim html = client.PostBack("admin/Roles/add.aspx", New Dictionary(Of String, String) From {{"txtRoleName", name}, {"txtDescrible", "editors"}, {"isManage", "on"}}, "btnOk")
        Assert.EndsWith("/admin/Roles/list.aspx", client.LastUrl)
        Assert.Contains(">" & name & "<", html)
        Dim roleId = CInt(site.Scalar("SELECT RoleId FROM tordevik_Roles WHERE RoleName = @p0 AND Description = 'editors' AND IsAdminRole = 1", name))

        client.Get("admin/Roles/add.aspx")
        Assert.Contains("<li>用户组名称不能为空</li>", client.PostBack("admin/Roles/add.aspx", New Dictionary(Of String, String) From {{"txtRoleName", " "}}, "btnOk"))
        Assert.EndsWith("/admin/Roles/add.aspx", client.LastUrl)
        Assert.Contains("用户组名称已经存在", client.PostBack("admin/Roles/add.aspx", New Dictionary(Of String, String) From {{"txtRoleName", name}}, "btnOk"))
        Assert.Contains("/admin/Dialog/message.aspx", client.LastUrl)
        Assert.Equal(1L, site.Scalar("SELECT COUNT(*) FROM tordevik_Roles WHERE RoleName = @p0", name))
        Assert.Equal("true", client.Get("admin/Roles/checkrolename.aspx?rolename=" & name))

        Assert.Contains("value=""" & name & """", client.Get("admin/Roles/edit.aspx?roleid=" & roleId))
        client.PostBack("admin/Roles/edit.aspx?roleid=" & roleId, New Dictionary(Of String, String) From {{"txtRoleName", name & "x"}, {"txtDescrible", "writers"}}, "btnOk")
        Assert.EndsWith("/admin/Roles/list.aspx", client.LastUrl)
        Assert.Equal(1L, site.Scalar("SELECT COUNT(*) FROM tordevik_Roles WHERE RoleId = @p0 AND RoleName = @p1 AND Description = 'writers'", roleId, name & "x"))

        html = client.PostBack("admin/Roles/list.aspx", Nothing, eventTarget:=RowButton(client.Get("admin/Roles/list.aspx"), name & "x", "LinkDelete"))
        Assert.DoesNotContain(">" & name & "x<", html)
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_Roles WHERE RoleId = @p0", roleId))
        Assert.Equal(1L, site.Scalar("SELECT COUNT(*) FROM tordevik_Roles WHERE RoleId = 1"))
    End Sub

    <Fact>
    Public Sub RoleGetsTheRightsOfTheCheckedPages()
        Dim client = site.AdminClient()
        Dim name = "role" & Guid.NewGuid().ToString("N").Substring(0, 8)
        client.Get("admin/Roles/add.aspx")
        client.PostBack("admin/Roles/add.aspx", New Dictionary(Of String, String) From {{"txtRoleName", name}}, "btnOk")
        Dim roleId = CInt(site.Scalar("SELECT RoleId FROM tordevik_Roles WHERE RoleName = @p0", name))
        Dim pageIds = {"Roles/list.aspx", "Roles/add.aspx"}.Select(Function(url) CInt(site.Scalar("SELECT ModuleId FROM tordevik_Modules WHERE NavigateUrl = @p0", url))).ToArray()

        Dim path = "admin/Roles/setrolepermission.aspx?roleid=" & roleId
        Dim html = client.Get(path)
        Assert.DoesNotContain("checked", html)
        client.PostBack(path, New Dictionary(Of String, String) From {{"hidModuleIds", String.Join(",", pageIds)}}, eventTarget:=Target(html, "btnOk"))
        Assert.EndsWith("/admin/Roles/list.aspx", client.LastUrl)
        Assert.Equal(2L, site.Scalar("SELECT COUNT(*) FROM tordevik_ModulesInRoles WHERE RoleId = @p0 AND ModuleId IN (@p1, @p2)", roleId, pageIds(0), pageIds(1)))
        Assert.Contains("value=""" & pageIds(1) & """ checked=""checked""", client.Get(path))
    End Sub

    ''' <summary>Adds a row to a menu through addmenu.aspx at <paramref name="path"/>; its id.</summary>
    Private Function AddMenu(client As SiteClient, path As String, name As String, url As String) As Integer
        client.Get(path)
        client.PostBack(path, New Dictionary(Of String, String) From {{"txtMenuName", name}, {"txtNavigateUrl", url}, {"ModuleType", "rad_1"}, {"ModuleState", "radModuleStateYes"}}, "btnOk")
        Return CInt(site.Scalar("SELECT ModuleId FROM tordevik_Modules WHERE ModuleName = @p0", name))
    End Function

    <Fact>
    Public Sub AdminMenuRowIsAddedEditedShownMovedAndDeleted()
        Dim client = site.AdminClient()
        Dim name = "menu" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim add = "admin/Menu/addmenu.aspx?moduleId=0&optionType=admin&returnUrl=adminmenulist.aspx"
        client.Get(add)
        Assert.Contains("<li>链接地址不能为空。</li>", client.PostBack(add, New Dictionary(Of String, String) From {{"txtMenuName", name}, {"ModuleType", "rad_1"}, {"ModuleState", "radModuleStateYes"}}, "btnOk"))
        Dim id = AddMenu(client, add, name, "Test/page.aspx")
        Assert.EndsWith("/admin/Menu/adminmenulist.aspx", client.LastUrl)
        Assert.Equal(1L, site.Scalar("SELECT COUNT(*) FROM tordevik_Modules WHERE ModuleId = @p0 AND ParentId = 0 AND IsAdminModule = 1 AND ModuleState = 1 AND ModuleType = 1 AND Target = 'mainFrame'", id))
        Assert.Contains(">" & name & "<", client.Get("admin/Menu/adminmenulist.aspx"))

        Dim update = "admin/Menu/updatemenu.aspx?moduleId=" & id & "&returnUrl=adminmenulist.aspx"
        Assert.Contains("value=""" & name & """", client.Get(update))
        client.PostBack(update, New Dictionary(Of String, String) From {{"txtMenuName", name & "x"}, {"ModuleType", "rad_1"}, {"ModuleState", "radModuleStateNo"}}, "btnOk")
        Assert.EndsWith("/admin/Menu/adminmenulist.aspx", client.LastUrl)
        Assert.Equal(1L, site.Scalar("SELECT COUNT(*) FROM tordevik_Modules WHERE ModuleId = @p0 AND ModuleName = @p1 AND ModuleState = 0 AND ModuleType = 0 AND NavigateUrl = 'Test/page.aspx'", id, name & "x"))
        Dim details = client.Get("admin/Menu/moduleright.aspx?moduleId=" & id)
        Assert.Contains(">" & name & "x<", details)
        Assert.Contains(">附加菜单<", details)

        Dim groupId = CInt(site.Scalar("SELECT ModuleId FROM tordevik_Modules WHERE ModuleName = '菜单管理' AND ParentId = 0"))
        client.Get("admin/Menu/move_admin.aspx")
        client.PostBack("admin/Menu/move_admin.aspx", New Dictionary(Of String, String) From {{"leftMenuList", id.ToString()}, {"rightMenuList", groupId.ToString()}}, "btnMove")
        Assert.Equal(CLng(groupId), site.Scalar("SELECT ParentId FROM tordevik_Modules WHERE ModuleId = @p0", id))

        client.Get("admin/Menu/menu.aspx?moduleIds=" & id & "&returnUrl=adminmenulist.aspx")
        Assert.EndsWith("/admin/Menu/adminmenulist.aspx", client.LastUrl)
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_Modules WHERE ModuleId = @p0", id))
    End Sub

    <Fact>
    Public Sub CheckedMenuRowsAreDeletedFromTheList()
        Dim client = site.AdminClient()
        Dim name = "menu" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim id = AddMenu(client, "admin/Menu/addmenu.aspx?moduleId=0&optionType=admin&returnUrl=adminmenulist.aspx", name, "Test/a.aspx")
        Dim child = AddMenu(client, "admin/Menu/addmenu.aspx?moduleId=" & id & "&returnUrl=adminmenulist.aspx", name & "c", "Test/b.aspx")
        Dim html = client.Get("admin/Menu/adminmenulist.aspx")
        Assert.Contains(">" & name & "c<", html)
        html = client.PostBack("admin/Menu/adminmenulist.aspx", New Dictionary(Of String, String) From {{"moduleId", id.ToString()}}, eventTarget:=Target(html, "LinkButtonDelete"))
        Assert.DoesNotContain(">" & name, html)
        Assert.Equal(0L, site.Scalar("SELECT COUNT(*) FROM tordevik_Modules WHERE ModuleId IN (@p0, @p1)", id, child))
    End Sub

    <Fact>
    Public Sub FrontMenuRowIsAddedMovedAndGivenToARole()
        Dim client = site.AdminClient()
        Dim name = "front" & Guid.NewGuid().ToString("N").Substring(0, 8)
        client.PostBack("admin/Menu/usermenulist.aspx", Nothing, eventTarget:=Target(client.Get("admin/Menu/usermenulist.aspx"), "btnAddRoot"))
        Assert.Contains("/admin/Menu/addmenu.aspx?moduleId=0&optionType=user", client.LastUrl)
        Dim root = AddMenu(client, client.LastUrl.Substring(SiteClient.BaseUrl.Length), name, "member/a.aspx")
        Dim child = AddMenu(client, "admin/Menu/addmenu.aspx?moduleId=" & root & "&returnUrl=usermenulist.aspx", name & "c", "member/b.aspx")
        Assert.EndsWith("/admin/Menu/usermenulist.aspx", client.LastUrl)
        Assert.Equal(2L, site.Scalar("SELECT COUNT(*) FROM tordevik_Modules WHERE ModuleId IN (@p0, @p1) AND IsAdminModule = 0", root, child))
        Assert.Contains(">" & name & "c<", client.Get("admin/Menu/usermenulist.aspx"))

        client.Get("admin/Menu/move_user.aspx")
        client.PostBack("admin/Menu/move_user.aspx", New Dictionary(Of String, String) From {{"leftMenuList", child.ToString()}, {"rightMenuList", "0"}}, "btnMove")
        Assert.Equal(0L, site.Scalar("SELECT ParentId FROM tordevik_Modules WHERE ModuleId = @p0", child))

        Dim path = "admin/Roles/setfrontrolepermission.aspx?roleid=1"
        client.PostBack(path, New Dictionary(Of String, String) From {{"hidModuleIds", child.ToString()}}, eventTarget:=Target(client.Get(path), "btnOk"))
        Assert.Equal(1L, site.Scalar("SELECT COUNT(*) FROM tordevik_ModulesInRoles WHERE RoleId = 1 AND ModuleId = @p0", child))
        Assert.Contains("value=""" & child & """ checked=""checked"" />" & name & "c", client.Get(path))
    End Sub

End Class
