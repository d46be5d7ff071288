' Lists the articles of the chapter given by query string chapterId, through the GetItems and
' DeleteItem overrides of EbookList, and fills the breadcrumb with the chapter's book and title.
' ShowChapter is shared, so it keeps no page state and takes the controls it fills as arguments.
' The add link is set in Init, before Load, so a new article goes to the same chapter.
Namespace Manage.ebook

    ''' <summary>~/admin/ebook/articlelist.aspx?chapterId=N: the articles of chapter N.</summary>
    Public Class articlelist
        Inherits EbookList

        Protected WithEvents HyperLinkChapterList As HyperLink
        Protected WithEvents LiteralChapterTitle As Literal

        Private ReadOnly Property ChapterId As Integer
            Get
                Return GetInt("chapterId", 0)
            End Get
        End Property

        Private Sub Page_Init(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Init
            hyperLinkAdd.NavigateUrl = "articleadd.aspx?chapterId=" & ChapterId
        End Sub

        Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ShowChapter(ChapterId, HyperLinkChapterList, LiteralChapterTitle)
        End Sub

        ''' <summary>Shows in the breadcrumb the book of chapter <paramref name="id"/> (a link to its chapters) and the chapter's title.</summary>
        Friend Shared Sub ShowChapter(ByVal id As Integer, ByVal bookLink As HyperLink, ByVal title As Literal)
            Dim chapter As DataRow = Tordevik.DAL.EbookBll.Chapters.GetItem(id)
            ' An unknown chapter leaves the link and title as they were. A chapter whose book is
            ' missing still links to that book id's chapters, with empty text.
            If chapter Is Nothing Then Return
            Dim book As DataRow = Tordevik.DAL.EbookBll.Books.GetItem(CInt(chapter("BookId")))
            bookLink.NavigateUrl = "chapterlist.aspx?bookId=" & chapter("BookId").ToString()
            ' The text is encoded because a HyperLink's text and a Literal are written out as they
            ' are.
            bookLink.Text = HttpUtility.HtmlEncode(If(book Is Nothing, "", book("BookName").ToString()))
            title.Text = HttpUtility.HtmlEncode(chapter("Title").ToString())
        End Sub

        Protected Overrides Function GetItems() As DataTable
            Return Tordevik.DAL.EbookBll.Articles.GetList("ChapterId", ChapterId)
        End Function

        Protected Overrides Sub DeleteItem(ByVal id As Integer)
            Tordevik.DAL.EbookBll.Articles.Delete(id)
        End Sub

        Protected Sub GridView1_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            ' Header, footer and pager rows carry no data item, so they are skipped.
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            Dim article As DataRowView = CType(e.Row.DataItem, DataRowView)
            CType(e.Row.FindControl("LabelTitle"), Label).Text = Server.HtmlEncode(article("Title").ToString())
            CType(e.Row.FindControl("hyperLinkUpdate"), HyperLink).NavigateUrl = "articleedit.aspx?articleId=" & article("ArticleId").ToString()
        End Sub

    End Class

End Namespace
