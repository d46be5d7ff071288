' Adds or edits one article of an e-book chapter. A nonzero articleId loads the article on the
' first request and stores its chapter in view state. Postbacks therefore still know the chapter,
' even though the edit address carries no chapterId. A new article takes its chapter from the
' query string. Saving writes the chapter, title and content, and both buttons return to that
' chapter's article list.
Namespace Manage.ebook

    ''' <summary>~/admin/ebook/articleadd.aspx?chapterId=N: a new article of chapter N; <see cref="articleedit"/> edits article
    ''' articleId with the same form. Both go back to the chapter's articles.</summary>
    Public Class articleadd
        Inherits Base

        Protected WithEvents HyperLinkChapterList As HyperLink
        Protected WithEvents LiteralChapterTitle As Literal
        Protected WithEvents TextBoxContent, TextBoxTitle As Tordevik.Control.TextBox
        Protected WithEvents TextBoxTitleTip As HtmlGenericControl
        Protected WithEvents ValidatorContainer19 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack, btnSave As Tordevik.Control.Button
        Protected WithEvents sumSiteSetting As Tordevik.Control.Validator.ValidatorSummary

        Private ReadOnly Property ArticleId As Integer
            Get
                Return GetInt("articleId", 0)
            End Get
        End Property

        ''' <summary>The chapter: the edited article's, else query string chapterId.</summary>
        Private Property ChapterId As Integer
            Get
                ' ViewState returns Nothing until the setter runs, so If falls back to chapterId.
                ' For example, articleedit.aspx?articleId=9, with article 9 in chapter 4, stores 4
                ' and later reads 4 rather than 0.
                Return CInt(If(ViewState("ChapterId"), GetInt("chapterId", 0)))
            End Get
            Set(ByVal value As Integer)
                ViewState("ChapterId") = value
            End Set
        End Property

        Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            If ArticleId <> 0 Then
                Dim article As DataRow = Tordevik.DAL.EbookBll.Articles.GetItem(ArticleId)
                If article Is Nothing Then
                    ' With no article there is no chapter to go back to, so the message leads to
                    ' the book list.
                    ShowMessage("修改文章", "该文章不存在。", "booklist.aspx")
                    Return
                End If
                ChapterId = CInt(article("ChapterId"))
                TextBoxTitle.Text = article("Title").ToString()
                TextBoxContent.Text = article("Content").ToString()
            End If
            ' Runs for both new and edited articles, after ChapterId has been set for an edit.
            articlelist.ShowChapter(ChapterId, HyperLinkChapterList, LiteralChapterTitle)
        End Sub

        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            Dim values As New Dictionary(Of String, Object) From {{"ChapterId", ChapterId}, {"Title", TextBoxTitle.Text}, {"Content", TextBoxContent.Text}}
            ' Only a new article gets CreateDate, so an edit sends no date.
            If ArticleId = 0 Then values("CreateDate") = DateTime.Now
            ' ArticleId 0 marks a new article for Save.
            Tordevik.DAL.EbookBll.Articles.Save(ArticleId, values)
            Response.Redirect("articlelist.aspx?chapterId=" & ChapterId)
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("articlelist.aspx?chapterId=" & ChapterId)
        End Sub

    End Class

    ''' <summary>~/admin/ebook/articleedit.aspx?articleId=N: the form of <see cref="articleadd"/> on article N.</summary>
    Public Class articleedit
        Inherits articleadd
    End Class

End Namespace
