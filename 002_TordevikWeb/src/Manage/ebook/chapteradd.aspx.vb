' Creates or edits a chapter and then returns to the chapter list of its book. For an edited
' chapter, Page_Load copies the book id into ViewState, so saving and going back use the chapter's
' own book. For a new chapter, BookId is read from the query string each time.
Namespace Manage.ebook

    ''' <summary>~/admin/ebook/chapteradd.aspx?bookId=N: a new chapter of book N; with chapterId=C it edits chapter C.
    ''' It goes back to the book's chapters.</summary>
    Public Class chapteradd
        Inherits Base

        Protected WithEvents HyperLinkNavi As HyperLink
        Protected WithEvents TextBoxIdNumber As TextBox
        Protected WithEvents TextBoxIdNumberTip, TextBoxTitleTip As HtmlGenericControl
        Protected WithEvents TextBoxTitle As Tordevik.Control.TextBox
        Protected WithEvents ValidatorContainer1, ValidatorContainer19 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack, btnSave As Tordevik.Control.Button
        Protected WithEvents sumSiteSetting As Tordevik.Control.Validator.ValidatorSummary

        Private ReadOnly Property ChapterId As Integer
            Get
                Return GetInt("chapterId", 0)
            End Get
        End Property

        ''' <summary>The book: the edited chapter's, else query string bookId.</summary>
        Private Property BookId As Integer
            Get
                ' ViewState stays empty for a new chapter, so the query value is read on every
                ' request.
                Return CInt(If(ViewState("BookId"), GetInt("bookId", 0)))
            End Get
            Set(ByVal value As Integer)
                ViewState("BookId") = value
            End Set
        End Property

        Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            If ChapterId <> 0 Then
                Dim chapter As DataRow = Tordevik.DAL.EbookBll.Chapters.GetItem(ChapterId)
                If chapter Is Nothing Then
                    ShowMessage("修改章节", "该章节不存在。", "booklist.aspx")
                    Return
                End If
                BookId = CInt(chapter("BookId"))
                TextBoxIdNumber.Text = chapter("ChapterNumber").ToString()
                TextBoxTitle.Text = chapter("Title").ToString()
            End If
            Dim book As DataRow = Tordevik.DAL.EbookBll.Books.GetItem(BookId)
            ' A book id that matches no book stops the page here, so the breadcrumb link is never
            ' set.
            If book Is Nothing Then
                ShowMessage("章节", "该电子书不存在。", "booklist.aspx")
                Return
            End If
            HyperLinkNavi.Text = Server.HtmlEncode(book("BookName").ToString())
            HyperLinkNavi.NavigateUrl = "chapterlist.aspx?bookId=" & BookId
        End Sub

        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            Tordevik.DAL.EbookBll.Chapters.Save(ChapterId, New Dictionary(Of String, Object) From {
                {"BookId", BookId}, {"ChapterNumber", CInt(TextBoxIdNumber.Text)}, {"Title", TextBoxTitle.Text}})
            ' ChapterId is 0 for a new chapter and the query value when editing.
            Response.Redirect("chapterlist.aspx?bookId=" & BookId)
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' On postback, BookId comes from ViewState when a chapter was loaded, so Back returns
            ' to that chapter's book.
            Response.Redirect("chapterlist.aspx?bookId=" & BookId)
        End Sub

    End Class

End Namespace
