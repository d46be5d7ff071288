' Lists the chapters of the book given by query string bookId and links each one to its articles
' and its form. Page_Init sets the add link with the same id, and Page_Load shows the book's name
' only when the book exists.
Namespace Manage.ebook

    ''' <summary>~/admin/ebook/chapterlist.aspx?bookId=N: the chapters of book N, with links to their articles.</summary>
    Public Class chapterlist
        Inherits EbookList

        Protected WithEvents LiteralBookName As Literal

        Private ReadOnly Property BookId As Integer
            Get
                Return GetInt("bookId", 0)
            End Get
        End Property

        Private Sub Page_Init(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Init
            hyperLinkAdd.NavigateUrl = "chapteradd.aspx?bookId=" & BookId
        End Sub

        Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Dim book As DataRow = Tordevik.DAL.EbookBll.Books.GetItem(BookId)
            If book IsNot Nothing Then LiteralBookName.Text = Server.HtmlEncode(book("BookName").ToString())
        End Sub

        Protected Overrides Function GetItems() As DataTable
            Return Tordevik.DAL.EbookBll.Chapters.GetList("BookId", BookId)
        End Function

        ''' <summary>Deletes the chapter with its articles.</summary>
        Protected Overrides Sub DeleteItem(ByVal id As Integer)
            ' Articles go first, so none is left pointing at a removed chapter.
            Tordevik.DAL.EbookBll.Articles.Delete("ChapterId", id)
            Tordevik.DAL.EbookBll.Chapters.Delete(id)
        End Sub

        Protected Sub GridView1_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            Dim chapter As DataRowView = CType(e.Row.DataItem, DataRowView)
            Dim id As String = chapter("ChapterId").ToString()
            ' The title is encoded because the label writes its text as it is.
            CType(e.Row.FindControl("LabelTitle"), Label).Text = Server.HtmlEncode(chapter("Title").ToString())
            ' Every link carries the chapter id: articles are added and listed per chapter, and
            ' the chapter form takes chapterId.
            CType(e.Row.FindControl("hyperLinkArticlesAdd"), HyperLink).NavigateUrl = "articleadd.aspx?chapterId=" & id
            CType(e.Row.FindControl("hyperLinkArticles"), HyperLink).NavigateUrl = "articlelist.aspx?chapterId=" & id
            CType(e.Row.FindControl("hyperLinkUpdate"), HyperLink).NavigateUrl = "chapteredit.aspx?chapterId=" & id
        End Sub

    End Class

End Namespace
