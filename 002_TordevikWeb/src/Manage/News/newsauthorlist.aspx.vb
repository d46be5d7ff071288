' Lists news authors through ItemList, paged by LogPage. A search posts back and redirects with
' type and key in the query string. Init copies those values into the controls before the list
' binds, so BindItems reads the search from the controls, both on first load and on later page
' changes. Row commands and row setup are passed to the base class.
Namespace Manage.News

    ''' <summary>~/admin/News/newsauthorlist.aspx: the news authors, searched and paged.</summary>
    Public Class newsauthorlist
        Inherits ItemList

        Protected WithEvents LogPage As Global.Wuqi.Webdiyer.AspNetPager
        Protected WithEvents btnDelete As LinkButton
        Protected WithEvents btnSearch As Button
        Protected WithEvents drpSearchType As DropDownList
        Protected WithEvents grdAuthor As Global.Tordevik.Control.GridView
        Protected WithEvents linkAdd As HtmlAnchor
        Protected WithEvents txtKey As TextBox

        Protected Overrides ReadOnly Property Items As Tordevik.DAL.NewsItemBll
            Get
                Return Tordevik.DAL.NewsItemBll.Authors
            End Get
        End Property

        Protected Overrides ReadOnly Property Grid As GridView
            Get
                Return grdAuthor
            End Get
        End Property

        Protected Overrides ReadOnly Property EditUrl As String
            Get
                ' The author's id is appended to this address, which ends with "authorId=".
                Return "addnewsauthor.aspx?returnUrl=newsauthorlist.aspx&authorId="
            End Get
        End Property

        Protected Sub grdAuthor_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            OnRowCommand(sender, e)
        End Sub

        Protected Sub grdAuthor_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            ' Only data rows carry the edit link and delete button, so header and footer rows are
            ' skipped.
            If e.Row.RowType = DataControlRowType.DataRow Then OnRowDataBound(e, "hyperLinkEdit", "btnDel")
        End Sub

        ''' <summary>The columns searched, by the search type's value.</summary>
        Private Shared ReadOnly SearchFields() As String = {"AuthorName", "RealName", "Email", "Remark"}

        ''' <summary>Shows the search of the page's address before the list's Load binds it.</summary>
        Private Sub newsauthorlist_Init(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Init
            ' Init runs before Load, so the controls already hold the query's search when the list
            ' first binds; postbacks keep their posted values instead.
            If IsPostBack Then Return
            drpSearchType.SelectedValue = Request.QueryString("type")
            txtKey.Text = Request.QueryString("key")
        End Sub

        Protected Overrides Sub BindItems()
            Dim pages As New PagedDataSource()
            pages.DataSource = Items.GetList(Nothing, SearchFields(CInt(drpSearchType.SelectedValue)), txtKey.Text).DefaultView
            pages.AllowPaging = True
            pages.PageSize = LogPage.PageSize
            LogPage.RecordCount = pages.DataSourceCount
            ' The pager counts pages from 1 while PagedDataSource counts from 0. Capping at
            ' PageCount keeps the index valid after rows disappear; for example, with 3 pages and
            ' a current page of 5, the index is 2, the last page.
            pages.CurrentPageIndex = Math.Min(LogPage.CurrentPageIndex, LogPage.PageCount) - 1
            grdAuthor.DataSource = pages
            grdAuthor.DataBind()
        End Sub

        Protected Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Putting the search in the address is what lets Init restore it and keeps it across
            ' paging.
            Response.Redirect("newsauthorlist.aspx?type=" & drpSearchType.SelectedValue & "&key=" & Server.UrlEncode(txtKey.Text))
        End Sub

        Private Sub LogPage_PageChanging(ByVal src As Object, ByVal e As Wuqi.Webdiyer.PageChangingEventArgs) Handles LogPage.PageChanging
            ' Rebinds with the current search, since the pager's new page is read inside
            ' BindItems.
            BindItems()
        End Sub

    End Class

End Namespace
