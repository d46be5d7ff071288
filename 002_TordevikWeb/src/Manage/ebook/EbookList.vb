Namespace Manage.ebook

    ''' <summary>The lists of books, chapters and articles: a paged grid (keyed by the row's id) whose rows are deleted
    ''' one by one (command Delete) or by their check boxes.</summary>
    Public MustInherit Class EbookList
        Inherits Base

        Protected WithEvents GridView1 As Tordevik.Control.GridView
        Protected WithEvents NewPage As Global.Wuqi.Webdiyer.AspNetPager
        Protected WithEvents btnDelete As LinkButton
        Protected WithEvents hyperLinkAdd As HyperLink

        ''' <summary>The rows listed.</summary>
        Protected MustOverride Function GetItems() As DataTable

        ''' <summary>Deletes the row (with what belongs to it).</summary>
        Protected MustOverride Sub DeleteItem(ByVal id As Integer)

        Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then BindItems()
        End Sub

        Protected Sub BindItems()
            Dim pages As New PagedDataSource()
            pages.DataSource = GetItems().DefaultView
            pages.AllowPaging = True
            pages.PageSize = NewPage.PageSize
            NewPage.RecordCount = pages.DataSourceCount
            pages.CurrentPageIndex = Math.Min(NewPage.CurrentPageIndex, NewPage.PageCount) - 1
            GridView1.DataSource = pages
            GridView1.DataBind()
        End Sub

        Protected Sub NewPage_PageChanging(ByVal src As Object, ByVal e As Wuqi.Webdiyer.PageChangingEventArgs)
            BindItems()
        End Sub

        ''' <summary>The rows' Delete command goes on to <see cref="GridView1_RowDeleting"/>.</summary>
        Protected Sub GridView1_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
        End Sub

        Private Sub GridView1_RowDeleting(ByVal sender As Object, ByVal e As GridViewDeleteEventArgs) Handles GridView1.RowDeleting
            DeleteItem(CInt(GridView1.DataKeys(e.RowIndex).Value))
            BindItems()
        End Sub

        Protected Sub btnDeleteDown_Click(ByVal sender As Object, ByVal e As EventArgs)
            For Each key As Object In CheckedKeys(GridView1)
                DeleteItem(CInt(key))
            Next
            BindItems()
        End Sub

    End Class

End Namespace
