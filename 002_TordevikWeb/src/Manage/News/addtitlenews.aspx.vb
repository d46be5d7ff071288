' Adds a title article, one whose title opens a link, by reusing all of addnews: its loading,
' validation, uploads, custom fields and redirects. Only SaveNews differs: the article is stored
' with NewsType 0 and the address from txtOpenUrl. Where this form lacks the body or introduction
' controls, ReadNews reads them as "".
Namespace Manage.News

    ''' <summary>~/admin/News/addtitlenews.aspx?columnId=N: a new title article of the column: a title that opens a link.</summary>
    Public Class addtitlenews
        Inherits addnews

        Protected WithEvents AllCountNumberValidator As Global.Tordevik.Control.Validator.InputNumberClientValidator
        Protected WithEvents AllowCommentNoItem As ListItem
        Protected WithEvents AllowCommentYesItem As ListItem
        Protected WithEvents CommentAuditNoItem As ListItem
        Protected WithEvents CommentAuditYesItem As ListItem
        Protected WithEvents DayCountNumberValidator As Global.Tordevik.Control.Validator.InputNumberClientValidator
        Protected WithEvents HoursCustomValidator As Global.Tordevik.Control.Validator.CustomClientValidator
        Protected WithEvents MonthCountNumberValidator As Global.Tordevik.Control.Validator.InputNumberClientValidator
        Protected WithEvents OpenUrlStringValidator As Global.Tordevik.Control.Validator.InputStringClientValidator
        Protected WithEvents PurViewGroupItem As ListItem
        Protected WithEvents PurViewInheritItem As ListItem
        Protected WithEvents PurViewLoginItem As ListItem
        Protected WithEvents PurViewOpenItem As ListItem
        Protected WithEvents RadStateApprovedItem As ListItem
        Protected WithEvents RadStateDraftItem As ListItem
        Protected WithEvents RadStatePendingItem As ListItem
        Protected WithEvents ShowOrderNumberValidator As Global.Tordevik.Control.Validator.InputNumberClientValidator
        Protected WithEvents SpendScoreNumberValidator As Global.Tordevik.Control.Validator.InputNumberClientValidator
        Protected WithEvents TitleStringValidator As Global.Tordevik.Control.Validator.InputStringClientValidator
        Protected WithEvents ValidatorContainer8 As Global.Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents WeekCountNumberValidator As Global.Tordevik.Control.Validator.InputNumberClientValidator
        Protected WithEvents txtOpenUrl As Global.Tordevik.Control.TextBox
        Protected WithEvents txtOpenUrlTip As HtmlGenericControl

        Protected Overrides Function SaveNews() As Integer
            ' NewsType 0 marks the title article, whereas addnews stores 1 with an empty open URL.
            Return New Tordevik.DAL.NewsBll().Add(ColumnId, CurrentUser.UserName, ReadNews(0, txtOpenUrl.Text))
        End Function

    End Class

End Namespace
