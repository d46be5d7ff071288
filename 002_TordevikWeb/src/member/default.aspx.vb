Namespace member

    ''' <summary>
    ''' ~/member/default.aspx: the member's home, the page's template (member/default.tordevik) with the member's fields and, as its list, the
    ''' pages of the front menu that the member's roles hold (GroupName, Name, NavigateUrl: a path from the site's root), each
    ''' group's in turn as in the admin's menu tree, then the front's shortcuts (group 快捷方式).
    ''' </summary>
    Public Class _default
        Inherits Base

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            Dim menu As DataRow() = New Tordevik.MembershipModule.BLL.Modules().GetMenus(CurrentUser.UserId, False).Rows.Cast(Of DataRow)().ToArray()
            Dim links As New DataTable()
            links.Columns.Add("GroupName")
            links.Columns.Add("Name")
            links.Columns.Add("NavigateUrl")
            For Each group As DataRow In menu.Where(Function(row) row("ParentId") = 0)
                For Each page As DataRow In menu.Where(Function(row) row("ParentId") = group("ModuleId"))
                    links.Rows.Add(group("ModuleName"), page("ModuleName"), page("NavigateUrl"))
                Next
            Next
            For Each shortcut As DataRow In New Tordevik.MembershipModule.BLL.Shortcuts().GetShortcuts("user", CurrentUser.UserName, "").Rows
                links.Rows.Add("快捷方式", shortcut("ShortcutName"), shortcut("NavigateUrl"))
            Next
            writer.Write(FrontTemplate.Text(Me, TemplateFile, Function(name) HttpUtility.HtmlEncode(GetType(Tordevik.MembershipModule.Entity.UserInfo).GetProperty(name)?.GetValue(CurrentUser)), links))
        End Sub

    End Class

End Namespace
