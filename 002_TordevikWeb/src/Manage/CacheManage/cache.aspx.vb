' Each button on this page removes every entry of HttpRuntime.Cache whose key begins with one
' fixed prefix; the button for the whole cache passes an empty prefix. Every handler goes through
' Clear, which then redirects to the message page with a link back here. Prefixes are matched as
' written, so a kind clears only the keys that literally start with it, not the keys of kinds with
' similar names.
Namespace Manage.CacheManage

    ''' <summary>~/admin/CacheManage/cache.aspx: empties the application's cache, whole or of one kind of data (the entries whose keys start with the kind's name).</summary>
    Public Class cache
        Inherits Base

        Protected WithEvents btnCleanAllCache As WebControls.Button
        Protected WithEvents btnClearAvatar As WebControls.Button
        Protected WithEvents btnClearColumn As WebControls.Button
        Protected WithEvents btnClearConfig As WebControls.Button
        Protected WithEvents btnClearFriendLink As WebControls.Button
        Protected WithEvents btnClearModel As WebControls.Button
        Protected WithEvents btnClearModuleOperations As WebControls.Button
        Protected WithEvents btnClearModules As WebControls.Button
        Protected WithEvents btnClearNews As WebControls.Button
        Protected WithEvents btnClearRoleOperactonPermission As WebControls.Button
        Protected WithEvents btnClearRolePermission As WebControls.Button
        Protected WithEvents btnClearRoles As WebControls.Button
        Protected WithEvents btnClearScore As WebControls.Button
        Protected WithEvents btnClearSite As WebControls.Button
        Protected WithEvents btnClearWidget As WebControls.Button

        ''' <summary>Removes the cache's entries whose keys start with <paramref name="kind"/> (every entry when it is empty).</summary>
        Private Sub Clear(ByVal kind As String)
            ' The matching keys are copied into a list first, so the removals do not change the
            ' cache while it is being enumerated. StartsWith is case-sensitive, and an empty kind
            ' matches every key.
            For Each key As String In (From entry As DictionaryEntry In HttpRuntime.Cache Select CStr(entry.Key) Where key.StartsWith(kind)).ToList()
                HttpRuntime.Cache.Remove(key)
            Next
            ' Response.Redirect ends the request here, so the message is shown only after all
            ' removals.
            ShowMessage("缓存管理", "缓存已更新。", "cache.aspx")
        End Sub

        Protected Sub btnCleanAllCache_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' An empty prefix makes StartsWith true for every key, so the whole cache is emptied.
            Clear("")
        End Sub

        Protected Sub btnClearAvatar_Click(ByVal sender As Object, ByVal e As EventArgs)
            Clear("Avatars")
        End Sub

        Protected Sub btnClearColumn_Click(ByVal sender As Object, ByVal e As EventArgs)
            Clear("Columns")
        End Sub

        Protected Sub btnClearConfig_Click(ByVal sender As Object, ByVal e As EventArgs)
            Clear("Config")
        End Sub

        Protected Sub btnClearFriendLink_Click(ByVal sender As Object, ByVal e As EventArgs)
            Clear("FriendLinks")
        End Sub

        Protected Sub btnClearModel_Click(ByVal sender As Object, ByVal e As EventArgs)
            Clear("Models")
        End Sub

        Protected Sub btnClearModuleOperations_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' "ModuleOperations" does not start with "Modules", so each of these two buttons
            ' clears only its own entries.
            Clear("ModuleOperations")
        End Sub

        Protected Sub btnClearModules_Click(ByVal sender As Object, ByVal e As EventArgs)
            Clear("Modules")
        End Sub

        Protected Sub btnClearNews_Click(ByVal sender As Object, ByVal e As EventArgs)
            Clear("News")
        End Sub

        Protected Sub btnClearRoleOperactonPermission_Click(ByVal sender As Object, ByVal e As EventArgs)
            Clear("RoleOperationPermissions")
        End Sub

        Protected Sub btnClearRolePermission_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' "RolePermissions" does not start with "Roles", and "RoleOperationPermissions" starts
            ' with neither, so the three role buttons never overlap.
            Clear("RolePermissions")
        End Sub

        Protected Sub btnClearRoles_Click(ByVal sender As Object, ByVal e As EventArgs)
            Clear("Roles")
        End Sub

        Protected Sub btnClearScore_Click(ByVal sender As Object, ByVal e As EventArgs)
            Clear("Scores")
        End Sub

        Protected Sub btnClearSite_Click(ByVal sender As Object, ByVal e As EventArgs)
            Clear("Sites")
        End Sub

        Protected Sub btnClearWidget_Click(ByVal sender As Object, ByVal e As EventArgs)
            Clear("Widgets")
        End Sub

    End Class

End Namespace
