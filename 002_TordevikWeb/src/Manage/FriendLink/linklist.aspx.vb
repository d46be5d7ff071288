Namespace Manage.FriendLink

    ''' <summary>~/admin/Link/linklist.aspx?classid=: the links of a friend-link class, a page at a time, each with its edit link and a delete.</summary>
    Public Class linklist
        Inherits Base

        Protected WithEvents LinkGrid As GridView
        Protected WithEvents LinkPage As Wuqi.Webdiyer.AspNetPager

        Private ReadOnly Links As New Tordevik.DAL.FriendLinkBll()

        ''' <summary>Lists the first page; an address with page=N is listed by the pager (its PageChanging), so the grid is bound once a request.</summary>
        Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack AndAlso Request.QueryString("page") Is Nothing Then Bind()
        End Sub

        Private Sub Bind()
            Dim items As DataTable = Links.GetLinks(CInt(Val(Request.QueryString("classid"))))
            LinkPage.RecordCount = items.Rows.Count
            LinkGrid.DataSource = New PagedDataSource With {.DataSource = items.DefaultView, .AllowPaging = True, .PageSize = LinkPage.PageSize, .CurrentPageIndex = Math.Min(LinkPage.CurrentPageIndex, LinkPage.PageCount) - 1}
            LinkGrid.DataBind()
        End Sub

        Private Sub LinkPage_PageChanging(ByVal src As Object, ByVal e As Wuqi.Webdiyer.PageChangingEventArgs) Handles LinkPage.PageChanging
            Bind()
        End Sub

        ''' <summary>Deletes the row's link (command DelItem, its argument the row's index).</summary>
        Private Sub LinkGrid_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles LinkGrid.RowCommand
            If e.CommandName <> "DelItem" Then Return
            Links.DeleteLink(CInt(LinkGrid.DataKeys(CInt(e.CommandArgument)).Value))
            Bind()
        End Sub

    End Class

End Namespace
