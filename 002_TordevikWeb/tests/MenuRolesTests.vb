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

End Class
