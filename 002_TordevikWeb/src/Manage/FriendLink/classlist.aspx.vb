' Lists friend-link classes filtered by ?key=, with links to each class's links, add-link and edit
' pages. Searching puts the key into the query by redirecting. Bind then reads it from there on
' every page change. Deletion works either by the row's command or on the ticked rows.
Namespace Manage.FriendLink

    ''' <summary>~/admin/Link/classlist.aspx: the friend-link classes (those whose name holds ?key=), a page at a time; deletes one or the ticked ones.</summary>
    Public Class classlist
        Inherits Base

        Protected WithEvents txtSearch As TextBox
        Protected WithEvents btnSearch As Button
        Protected WithEvents linkClassAdd As HtmlAnchor
        Protected WithEvents btnDelClass As LinkButton
        Protected WithEvents LinkClassGrid As GridView
        Protected WithEvents LinkClassPage As Wuqi.Webdiyer.AspNetPager

        Private ReadOnly Links As New Tordevik.DAL.FriendLinkBll()

        Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            txtSearch.Text = Request.QueryString("key")
            ' The first load always starts on page 1.
            Bind(1)
        End Sub

        Private Sub Bind(ByVal pageIndex As Integer)
            Dim count As Integer
            ' Filters by the query's key, not by the text box, so text typed without searching
            ' does not change what the pages show.
            LinkClassGrid.DataSource = Links.ListClasses(Request.QueryString("key"), pageIndex, LinkClassPage.PageSize, count)
            LinkClassGrid.DataBind()
            ' count is read after ListClasses has set it, and gives the pager its page total.
            LinkClassPage.RecordCount = count
        End Sub

        Protected Sub operationPage_PageChanging(ByVal src As Object, ByVal e As Wuqi.Webdiyer.PageChangingEventArgs)
            ' Binds the page being moved to.
            Bind(e.NewPageIndex)
        End Sub

        Protected Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("classlist.aspx?key=" & Server.UrlEncode(txtSearch.Text))
        End Sub

        Protected Sub menuOperation_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            Dim classId As Object = CType(e.Row.DataItem, DataRowView)("ClassId")
            CType(e.Row.FindControl("HyperLinkLinkList"), HyperLink).NavigateUrl = "linklist.aspx?classid=" & classId
            CType(e.Row.FindControl("HyperLinkAddLink"), HyperLink).NavigateUrl = "linkadd.aspx?classid=" & classId
            CType(e.Row.FindControl("HyperLinkEdit"), HyperLink).NavigateUrl = "classedit.aspx?classid=" & classId
            ' Carries the class id to ShortcutGrid_RowCommand.
            CType(e.Row.FindControl("LinkButtonDelete"), LinkButton).CommandArgument = classId
        End Sub

        ''' <summary>Deletes the row's class and shows the list again (the grid has no data source to delete from).</summary>
        Protected Sub ShortcutGrid_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            ' Other commands from the grid are ignored.
            If e.CommandName <> "Delete" Then Return
            Links.DeleteClass(CInt(e.CommandArgument))
            ' Reloading the same address keeps the key, but the load starts again at page 1.
            Response.Redirect(Request.RawUrl)
        End Sub

        Protected Sub btnDelClass_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Deletes each key that CheckedKeys gives for the grid.
            For Each key As Object In CheckedKeys(LinkClassGrid)
                Links.DeleteClass(CInt(key))
            Next
            ' Rebinds the page the pager is on instead of redirecting, so the list stays on that
            ' page.
            Bind(LinkClassPage.CurrentPageIndex)
        End Sub

    End Class

End Namespace
