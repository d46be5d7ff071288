' Lists shortcuts of one type, filtered by a search key, and deletes them one at a time or in
' checked batches. The base class lists the admin's shortcuts. The two subclasses change only
' ShortcutType, which feeds both the query in Found and the addType passed to the add page; one
' subclass also pages the results. A search redirects with the key in the query string, so every
' list, including one after a search, is built on a first, non-postback load.
Namespace Manage.[Module]

    ''' <summary>
    ''' ~/admin/Menu/adminshortcutlist.aspx: the admin's shortcuts (by name search); add, delete (one or the
    ''' checked ones, through menu.aspx or here); checkShortcutEdit tells whether the user may open their edit page.
    ''' </summary>
    Public Class adminshortcutlist
        Inherits Base

        Protected WithEvents ShortcutGrid As GridView
        Protected WithEvents btnAdd As LinkButton
        Protected WithEvents btnSearch As Button
        Protected WithEvents btnUnLock As LinkButton
        Protected WithEvents showMsg As Label
        Protected WithEvents txtSearch As TextBox

        ''' <summary>
        ''' One instance is shared by Found and both delete paths for the request.
        ''' </summary>
        Protected ReadOnly shortcuts As New Tordevik.MembershipModule.BLL.Shortcuts()

        ''' <summary>The shortcuts the page lists: the admin's here.</summary>
        Protected Overridable ReadOnly Property ShortcutType As String
            Get
                Return "admin"
            End Get
        End Property

        ''' <summary>Whether the user may open the shortcuts' edit page.</summary>
        Protected ReadOnly Property checkShortcutEdit As Boolean
            Get
                ' Calls HasRight again on each read of the property.
                Return New Tordevik.MembershipModule.BLL.Modules().HasRight(CurrentUser.UserId, "Menu/updateshortcut.aspx")
            End Get
        End Property

        Private Sub adminshortcutlist_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' Skipping postbacks leaves the grid's posted state, such as checked boxes and button
            ' arguments, for the click handlers. Those handlers rebind the grid themselves after
            ' deleting.
            If IsPostBack Then Return
            ' Refills the search box from the key, so the filter survives the redirect made by
            ' btnSearch_Click.
            txtSearch.Text = Request.QueryString("key")
            Bind()
        End Sub

        Protected Overridable Sub Bind()
            ' Overridable so a subclass can page the rows; the base binds the whole table.
            ShortcutGrid.DataSource = Found()
            ShortcutGrid.DataBind()
        End Sub

        Protected Function Found() As DataTable
            ' The key is trimmed here, so " abc " searches for "abc".
            Return shortcuts.GetShortcuts(ShortcutType, CurrentUser.UserName, txtSearch.Text.Trim())
        End Function

        Protected Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' From adminshortcutlist.aspx with the text "a b", the new address is
            ' "adminshortcutlist.aspx?key=a+b". Using the current file name keeps each subclass on
            ' its own page.
            Response.Redirect(IO.Path.GetFileName(Request.Path) & "?key=" & Server.UrlEncode(txtSearch.Text))
        End Sub

        Protected Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' The returnUrl is this page's own file name, so the add page comes back here after
            ' saving. From usershortcutlist, for example, it sends addType=user.
            Response.Redirect("adminaddshortcut.aspx?addType=" & ShortcutType & "&returnUrl=" & IO.Path.GetFileName(Request.Path))
        End Sub

        Protected Sub btnUnLock_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Each checked key is deleted separately, and the grid is rebound only once, after all
            ' the deletes.
            For Each key As Object In CheckedKeys(ShortcutGrid)
                shortcuts.DeleteShortcut(key)
            Next
            Bind()
        End Sub

        Protected Sub ShortcutGrid_RowCreated(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
        End Sub

        Protected Sub menuOperation_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            ' Header and footer rows carry no data item, so only data rows get the ShortcutId.
            ' ShortcutGrid_RowCommand later reads it as the row to delete.
            If e.Row.RowType = DataControlRowType.DataRow Then CType(e.Row.FindControl("btnDel"), LinkButton).CommandArgument = DataBinder.Eval(e.Row.DataItem, "ShortcutId").ToString()
        End Sub

        Protected Sub ShortcutGrid_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            ' Any other command from the grid is ignored.
            If e.CommandName <> "DelItem" Then Return
            shortcuts.DeleteShortcut(e.CommandArgument)
            Bind()
        End Sub

    End Class

    ''' <summary>~/admin/Menu/usershortcutlist.aspx: as <see cref="adminshortcutlist"/>, for the front's shortcuts.</summary>
    Public Class usershortcutlist
        Inherits adminshortcutlist

        ''' <summary>
        ''' "user" reaches both GetShortcuts and the add page's addType.
        ''' </summary>
        Protected Overrides ReadOnly Property ShortcutType As String
            Get
                Return "user"
            End Get
        End Property

        ''' <summary>Whether the user may open menu.aspx, which deletes the shortcuts.</summary>
        Protected ReadOnly Property checkShortcutDel As Boolean
            Get
                ' Like checkShortcutEdit, this asks for the right on each read.
                Return New Tordevik.MembershipModule.BLL.Modules().HasRight(CurrentUser.UserId, "Menu/menu.aspx")
            End Get
        End Property

    End Class

    ''' <summary>~/admin/Menu/proprtyshortcut.aspx[?page=N]: as <see cref="adminshortcutlist"/>, for the user's own shortcuts, a page at a time.</summary>
    Public Class proprtyshortcut
        Inherits adminshortcutlist

        Protected WithEvents operationPage As Wuqi.Webdiyer.AspNetPager

        ''' <summary>
        ''' "me" is the type Found passes, together with the current user's name.
        ''' </summary>
        Protected Overrides ReadOnly Property ShortcutType As String
            Get
                Return "me"
            End Get
        End Property

        Protected Overrides Sub Bind()
            Dim rows As DataTable = Found()
            ' The pager gets the total before the rows are cut, so it can work out the number of
            ' pages.
            operationPage.RecordCount = rows.Rows.Count
            ' Pages start at 1. With PageSize 10 and CurrentPageIndex 3, this skips 20 rows and
            ' binds rows 21 to 30; a last page may hold fewer.
            ShortcutGrid.DataSource = rows.DefaultView.Cast(Of DataRowView)().Skip((operationPage.CurrentPageIndex - 1) * operationPage.PageSize).Take(operationPage.PageSize).ToList()
            ShortcutGrid.DataBind()
        End Sub

        Protected Sub operationPage_PageChanging(ByVal src As Object, ByVal e As Wuqi.Webdiyer.PageChangingEventArgs)
            ' Rebinds the grid through the paging Bind above.
            Bind()
        End Sub

    End Class

End Namespace
