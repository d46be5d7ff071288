' Lists books filtered by a name key that lives in the query string. btnSearch redirects with the
' key, and Page_Init copies it into TextBoxKey on the first request so that GetItems filters by
' it. DeleteItem removes a book together with everything under it.
Namespace Manage.ebook

    ''' <summary>~/admin/ebook/booklist.aspx: the books, searched by name and paged, with links to their form and chapters.</summary>
    Public Class booklist
        Inherits EbookList

        Protected WithEvents TextBoxKey As TextBox
        Protected WithEvents btnSearch As Button

        Private Sub Page_Init(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Init
            hyperLinkAdd.NavigateUrl = "bookadd.aspx"
            If Not IsPostBack Then TextBoxKey.Text = Request.QueryString("key")
        End Sub

        Protected Overrides Function GetItems() As DataTable
            Return Tordevik.DAL.EbookBll.Books.GetList(searchField:="BookName", text:=TextBoxKey.Text)
        End Function

        ''' <summary>Deletes the book with its chapters and their articles.</summary>
        Protected Overrides Sub DeleteItem(ByVal id As Integer)
            ' Deletes from the bottom up: the articles of each chapter, then the chapters, then
            ' the book. This way no article or chapter is left under a parent that has already
            ' been removed.
            For Each chapter As DataRow In Tordevik.DAL.EbookBll.Chapters.GetList("BookId", id).Rows
                Tordevik.DAL.EbookBll.Articles.Delete("ChapterId", chapter("ChapterId"))
            Next
            Tordevik.DAL.EbookBll.Chapters.Delete("BookId", id)
            Tordevik.DAL.EbookBll.Books.Delete(id)
        End Sub

        Protected Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' UrlEncode keeps spaces, ampersands and similar characters in the key from breaking
            ' the query string.
            Response.Redirect("booklist.aspx?key=" & Server.UrlEncode(TextBoxKey.Text))
        End Sub

        Protected Sub GridView1_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            Dim book As DataRowView = CType(e.Row.DataItem, DataRowView)
            Dim id As String = book("BookId").ToString()
            CType(e.Row.FindControl("LabelTitle"), Label).Text = Server.HtmlEncode(book("BookName").ToString())
            CType(e.Row.FindControl("hyperLinkEdit"), HyperLink).NavigateUrl = "bookedit.aspx?bookId=" & id
            CType(e.Row.FindControl("hyperLinkUpdate"), HyperLink).NavigateUrl = "bookedit.aspx?bookId=" & id
            CType(e.Row.FindControl("hyperLinkChapters"), HyperLink).NavigateUrl = "chapterlist.aspx?bookId=" & id
            ' State 0, 1 and 2 pick the first, second and third text. Choose gives Nothing for any
            ' other value, which leaves the cell empty.
            CType(e.Row.FindControl("LiteralState"), Literal).Text = Choose(CInt(book("State")) + 1, "未审核", "已审核", "审核不通过")
        End Sub

    End Class

End Namespace
