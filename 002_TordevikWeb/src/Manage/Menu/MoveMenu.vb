' Lists the menu's rows in two boxes and moves the row selected on the left under the one selected
' on the right. The left box holds each root with its direct children, indented by a full-width
' space. The right box holds the root entry (0) and each root, so a row can only go under a root
' or become one. Every move rebuilds both lists from the module table.
Namespace SM

    ''' <summary>
    ''' ~/admin/Menu/move_admin.aspx (the code-behind of <see cref="Manage.Menu.move_admin"/>): moves the menu
    ''' row selected on the left under the root menu selected on the right (or makes it a root menu).
    ''' </summary>
    Public Class MoveMenu
        Inherits Manage.Base

        Protected WithEvents Button1 As Tordevik.Control.Button
        Protected WithEvents btnMove As Tordevik.Control.Button
        Protected WithEvents dplSlectSite As DropDownList
        Protected WithEvents leftMenuList As ListBox
        Protected WithEvents menuManage As HtmlAnchor
        Protected WithEvents rightMenuList As ListBox

        ''' <summary>The menu whose rows the page moves: the admin menu here.</summary>
        Protected Overridable ReadOnly Property IsAdminModule As Boolean
            Get
                ' move_user overrides this with False to work on the front menu.
                Return True
            End Get
        End Property

        Private Sub MoveMenu_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' Only the first request binds, so the selections survive to btnMove_Click.
            If Not IsPostBack Then Bind()
        End Sub

        Private Sub Bind()
            Dim menu As DataRow() = New Tordevik.MembershipModule.BLL.Modules().GetModules(IsAdminModule).Rows.Cast(Of DataRow)().ToArray()
            leftMenuList.Items.Clear()
            rightMenuList.Items.Clear()
            rightMenuList.Items.Add(New ListItem("根菜单", "0"))
            For Each root As DataRow In menu.Where(Function(row) row("ParentId") = 0)
                leftMenuList.Items.Add(New ListItem(root("ModuleName"), root("ModuleId")))
                rightMenuList.Items.Add(New ListItem(root("ModuleName"), root("ModuleId")))
                ' Rows below the second level are not listed in either box.
                For Each child As DataRow In menu.Where(Function(row) row("ParentId") = root("ModuleId"))
                    leftMenuList.Items.Add(New ListItem("　" & child("ModuleName"), child("ModuleId")))
                Next
            Next
        End Sub

        Protected Sub dplSlectSite_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
            Bind()
        End Sub

        Protected Sub btnMove_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' With either box unselected, nothing moves, yet the lists are still rebuilt.
            If leftMenuList.SelectedIndex >= 0 AndAlso rightMenuList.SelectedIndex >= 0 Then
                Call New Tordevik.MembershipModule.BLL.Modules().MoveModule(leftMenuList.SelectedValue, rightMenuList.SelectedValue)
            End If
            Bind()
        End Sub

        Protected Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Goes wherever the menuManage anchor's href points.
            Response.Redirect(menuManage.HRef)
        End Sub

    End Class

End Namespace
