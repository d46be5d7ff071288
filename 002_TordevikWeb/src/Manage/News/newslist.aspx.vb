' Lists the articles of the query string's column, searched by type and key, and paged by NewPage.
' The search is carried in the address: btnSearch_Click redirects with it, and the first load
' copies it into the controls that BindNews reads. Each row gets its edit, view and delete links
' and its state text. Single deletes, checked-row deletes and moves to another column all finish
' by rebinding the same search.
Namespace Manage.News

    ''' <summary>~/admin/News/newslist.aspx?columnId=N: the articles of a column (all when none), searched, paged, deleted and moved.</summary>
    Public Class newslist
        Inherits Base

        Protected WithEvents LinkButtonChangeColumn As LinkButton
        Protected WithEvents NewPage As Global.Wuqi.Webdiyer.AspNetPager
        Protected WithEvents btnDeleteDown As LinkButton
        Protected WithEvents btnSearch As Button
        Protected WithEvents drpSearchType As DropDownList
        Protected WithEvents grdNews As Global.Tordevik.Control.GridView
        Protected WithEvents hidColumnID As HiddenField
        Protected WithEvents hyperLinkAdd As HyperLink
        Protected WithEvents hyperLinkAddTitle As HyperLink
        Protected WithEvents literalColumn As Literal
        Protected WithEvents shiftNews As HtmlAnchor
        Protected WithEvents txtKey As TextBox

        Private ReadOnly Property ColumnId As Integer
            Get
                ' Read from the query string on every request rather than kept in view state, so
                ' postbacks depend on the address still holding columnId; missing text gives 0.
                Return Val(Request.QueryString("columnId"))
            End Get
        End Property

        Private Sub newslist_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then
                ' Copies the column into the page for the move dialog's use.
                hidColumnID.Value = ColumnId.ToString()
                literalColumn.Text = Server.HtmlEncode(New Tordevik.DAL.NewsBll().GetColumnName(ColumnId))
                hyperLinkAdd.NavigateUrl = "addnews.aspx?columnId=" & ColumnId
                hyperLinkAddTitle.NavigateUrl = "addtitlenews.aspx?columnId=" & ColumnId
                drpSearchType.SelectedValue = Request.QueryString("type")
                txtKey.Text = Request.QueryString("key")
                BindNews()
            End If
        End Sub

        Private Sub BindNews()
            Dim pages As New PagedDataSource()
            ' The search type is passed to GetList as a number, so each list item's value must be
            ' numeric.
            pages.DataSource = New Tordevik.DAL.NewsBll().GetList(ColumnId, CInt(drpSearchType.SelectedValue), txtKey.Text).DefaultView
            pages.AllowPaging = True
            pages.PageSize = NewPage.PageSize
            NewPage.RecordCount = pages.DataSourceCount
            ' Same conversion as newsauthorlist: the pager's 1-based page is capped at PageCount,
            ' then made 0-based.
            pages.CurrentPageIndex = Math.Min(NewPage.CurrentPageIndex, NewPage.PageCount) - 1
            grdNews.DataSource = pages
            grdNews.DataBind()
        End Sub

        Protected Sub NewPage_PageChanging(ByVal src As Object, ByVal e As Wuqi.Webdiyer.PageChangingEventArgs)
            BindNews()
        End Sub

        Protected Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("newslist.aspx?columnId=" & ColumnId & "&type=" & drpSearchType.SelectedValue & "&key=" & Server.UrlEncode(txtKey.Text))
        End Sub

        Protected Sub grdNews_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            Dim news As DataRowView = CType(e.Row.DataItem, DataRowView)
            Dim editUrl As String = "updatenews.aspx?newsId=" & news("NewsId").ToString()
            CType(e.Row.FindControl("hyperLinkUpdate"), HyperLink).NavigateUrl = editUrl
            CType(e.Row.FindControl("hyperLinkUpdateNews"), HyperLink).NavigateUrl = editUrl
            CType(e.Row.FindControl("hyperLinkViewNews"), HyperLink).NavigateUrl = "~/news.aspx?id=" & news("NewsId").ToString()
            CType(e.Row.FindControl("btnDel"), LinkButton).CommandArgument = news("NewsId").ToString()
            ' Encoded because a Literal writes raw text.
            CType(e.Row.FindControl("LiteralPro"), Literal).Text = Server.HtmlEncode(news("Properties"))
            ' Choose is 1-based, so State 1, 2 and 3 pick the three labels in order; any other
            ' value returns Nothing and leaves the literal empty.
            CType(e.Row.FindControl("LiteralState"), Literal).Text = Choose(CInt(news("State")), "内容草稿", "等待审核", "审核通过")
        End Sub

        Protected Sub grdNews_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            If e.CommandName = "DelItem" Then
                ' Deletes the row's article, then rebinds so the pager's count and page index
                ' follow the smaller list.
                Call New Tordevik.DAL.NewsBll().Delete(CInt(e.CommandArgument))
                BindNews()
            End If
        End Sub

        ''' <summary>The ids of the rows whose box is checked.</summary>
        Private Function CheckedIds() As List(Of Integer)
            ' Each checked row's key is converted with CInt.
            Return CheckedKeys(grdNews).ConvertAll(Function(key) CInt(key))
        End Function

        Protected Sub btnDeleteDown_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Each id is deleted by its own call, one after another.
            For Each id As Integer In CheckedIds()
                Call New Tordevik.DAL.NewsBll().Delete(id)
            Next
            BindNews()
        End Sub

        ''' <summary>Moves the checked articles to the column chosen in the dialog (posted as hidNewColumnID).</summary>
        Protected Sub LinkButtonChangeColumn_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Val gives 0 when the dialog posted no column, and the move is then skipped with
            ' nothing changed.
            Dim target As Integer = Val(Request.Form("hidNewColumnID"))
            If target = 0 Then Return
            For Each id As Integer In CheckedIds()
                Call New Tordevik.DAL.NewsBll().Move(id, target)
            Next
            BindNews()
        End Sub

    End Class

End Namespace
