' Lists the content of one model's columns so a dialog can hand a choice back to the page that
' opened it. The first load rebuilds all search state from the query string: model, column, search
' type and key. Search redirects with that state in a new query. Bind pages the rows that NodeBll
' returns, both on the first load and when the pager changes page.
Namespace Manage.Dialog

    ''' <summary>The content of the columns of the query's model (moduleId), a page at a time, searched by title or creator, to hand back to the page that asked.</summary>
    Public Class selectmodelcontent
        Inherits Base

        Protected WithEvents NewPage As Wuqi.Webdiyer.AspNetPager
        Protected WithEvents btnSearch As Button
        Protected WithEvents drpChangeColumn As DropDownList
        Protected WithEvents drpSearchType As DropDownList
        Protected WithEvents grdNews As Tordevik.Control.GridView
        Protected WithEvents hiddenModuleId As HiddenField
        Protected WithEvents txtKey As TextBox

        Private Sub Select_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then
                ' Val turns a missing or non-numeric moduleId into 0. The hidden field keeps the
                ' value for Bind on postbacks.
                hiddenModuleId.Value = CInt(Val(Request.QueryString("moduleId"))).ToString()
                drpChangeColumn.Items.Add(New ListItem("全部栏目", "0"))
                ' Matches by text, so moduleId=05 becomes "5" and still matches ModelId 5.
                For Each node As Tordevik.Entity.Node In New Tordevik.DAL.NodeBll().List().Where(Function(n) n.ModelId.ToString() = hiddenModuleId.Value)
                    ' Each level of depth adds two full-width spaces, so a node at depth 2 is
                    ' indented by four.
                    drpChangeColumn.Items.Add(New ListItem(New String("　"c, node.Depth * 2) & node.ColumnName, node.ColumnId.ToString()))
                Next
                ' When the query has no columnId, the selection is cleared and the list reads its
                ' first item, "0" (all columns).
                drpChangeColumn.SelectedValue = Request.QueryString("columnId")
                drpSearchType.SelectedValue = Request.QueryString("type")
                txtKey.Text = Request.QueryString("key")
                Bind()
            End If
        End Sub

        Private Sub Bind()
            ' A search type of "2" passes True and any other type passes False. The key is trimmed
            ' first.
            Dim contents As DataTable = New Tordevik.DAL.NodeBll().GetContents(CInt(hiddenModuleId.Value), CInt(drpChangeColumn.SelectedValue), txtKey.Text.Trim(), drpSearchType.SelectedValue = "2")
            ' The pager gets the full count, so it can work out the number of pages before the
            ' rows are cut down.
            NewPage.RecordCount = contents.Rows.Count
            ' Paging happens in memory. With page 3 and a page size of 10, the grid shows rows 21
            ' to 30.
            grdNews.DataSource = contents.Rows.Cast(Of DataRow)().Skip((NewPage.CurrentPageIndex - 1) * NewPage.PageSize).Take(NewPage.PageSize).Select(Function(r) New With {.Id = r("Id"), .Title = r("Title"), .Creator = r("Creator"), .CreateDate = CDate(r("CreateDate"))}).ToList()
            grdNews.DataBind()
        End Sub

        ''' <summary>Shows the creation date without its time.</summary>
        Protected Sub grdNews_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            ' Expects the date to be the last cell of the row.
            If e.Row.RowType = DataControlRowType.DataRow Then e.Row.Cells(e.Row.Cells.Count - 1).Text = CDate(DataBinder.Eval(e.Row.DataItem, "CreateDate")).ToString("yyyy-MM-dd")
        End Sub

        Protected Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("selectmodelcontent.aspx?moduleId=" & hiddenModuleId.Value & "&columnId=" & drpChangeColumn.SelectedValue & "&type=" & drpSearchType.SelectedValue & "&key=" & Server.UrlEncode(txtKey.Text))
        End Sub

        Protected Sub NewPage_PageChanging(ByVal src As Object, ByVal e As Wuqi.Webdiyer.PageChangingEventArgs)
            Bind()
        End Sub

    End Class

End Namespace
