' Edits an existing article by reusing the add page it inherits. LoadNews fills every field of
' that form from the stored row, and SaveNews writes the form back over the same row rather than
' adding one. Both methods find the article through the newsId in the query string. The two
' controls declared here, the news type and the open address, are passed to ReadNews when saving.
Namespace Manage.News

    ''' <summary>~/admin/News/updatenews.aspx?newsId=N: edits an article, then goes back to its column's list.</summary>
    Public Class updatenews
        Inherits addnews

        Protected WithEvents radNewsType As RadioButtonList
        Protected WithEvents txtOpenUrl As Global.Tordevik.Control.TextBox

        Private ReadOnly Property NewsId As Integer
            Get
                ' Val reads the leading digits, so newsId=12abc gives 12 and an id with no leading
                ' digits gives 0.
                Return Val(Request.QueryString("newsId"))
            End Get
        End Property

        Protected Overrides Sub LoadNews()
            Dim news As DataRow = New Tordevik.DAL.NewsBll().GetNews(NewsId)
            ' When no row matches, a message sends the user back to newslist.aspx, and the return
            ' leaves the form empty.
            If news Is Nothing Then
                ShowMessage("修改文章", "文章不存在。", "newslist.aspx")
                Return
            End If
            ' The column is stored so the base page knows which column's list to go back to.
            ColumnId = news("ColumnId")
            txtTitle.Text = news("Title")
            txtSubRTitle.Text = news("SubTitle")
            radNewsType.SelectedValue = news("NewsType").ToString()
            txtOpenUrl.Text = news("OpenUrl")
            txtAuthor.Text = news("Author")
            txtSource.Text = news("Source")
            txtTag.Text = news("Tags")
            txtImgUrl.Text = news("ImageUrl")
            txtThumbnails.Text = news("Thumbnails")
            ' The intro choice is set to "1" whatever the row holds, and then the stored intro
            ' text fills the box.
            radSetIntro.SelectedValue = "1"
            txtintro.Text = news("Intro")
            FCKContent.Text = news("Content")
            txtMetaKey.Text = news("MetaKeywords")
            txtMetaDis.Text = news("MetaDescription")
            txtShowOrder.Text = news("ShowOrder").ToString()
            RadState.SelectedValue = news("State").ToString()
            ' True selects the first item (index 0) and false the second, so the order of the
            ' list's items matters.
            radLstAllowComment.SelectedIndex = If(CBool(news("AllowComment")), 0, 1)
            RadioButtonListCommentRequireAudit.SelectedValue = If(CBool(news("CommentRequireAudit")), "1", "0")
            Check(chkProList, news("Properties"))
            txtAllCount.Text = news("AllCount").ToString()
            txtDayCount.Text = news("DayCount").ToString()
            txtWeekCount.Text = news("WeekCount").ToString()
            txtMonthCount.Text = news("MonthCount").ToString()
            rdpurView.SelectedValue = news("PurView").ToString()
            Check(chkLstUser, news("ViewRoles"))
            drpScoreMin.SelectedValue = news("MinScoreType").ToString()
            txtMinScore.Text = news("MinScore").ToString()
            ' Only the choice whose position equals ChargeMode is checked. ChargeMode 2 checks the
            ' third choice, and a mode outside the array leaves every choice unchecked.
            For i As Integer = 0 To ChargeChoices().Length - 1
                ChargeChoices()(i).Checked = i = CInt(news("ChargeMode"))
            Next
            ' RepeatMode picks the repeat choice by position in the same way.
            For i As Integer = 0 To RepeatChoices().Length - 1
                RepeatChoices()(i).Checked = i = CInt(news("RepeatMode"))
            Next
            txtHours.Text = news("ChargeHours").ToString()
            txtTimes.Text = news("ChargeTimes").ToString()
            drpSpendScore.SelectedValue = news("ScoreType").ToString()
            txtSpendScore.Text = news("SpendScore").ToString()
            ' Each item's value is one of two labels followed by two non-breaking spaces
            ' (ChrW(160)), so the selected value must be built the same way or it will not match.
            radLstView.SelectedValue = If(CBool(news("IsDynamicView")), "动态浏览", "静态浏览") & ChrW(160) & ChrW(160)
            txtDyModel.Text = news("DynamicTempletPage")
            txtSilenceModel.Text = news("HtmlTempletPage")
            ' The hidden field carries the article's specials, as GetNewsSpecials returns them,
            ' through the postback.
            hiddenFieldSpecialID.Value = New Tordevik.DAL.SpecialBll().GetNewsSpecials(NewsId)
            FieldValues = New Tordevik.DAL.NewsBll().GetFieldValues(NewsId)
        End Sub

        Protected Overrides Function SaveNews() As Integer
            ' ReadNews gathers the form into the article's data, with the chosen news type and
            ' open address passed in, and Update writes it over the row of this NewsId.
            Call New Tordevik.DAL.NewsBll().Update(NewsId, ReadNews(CInt(radNewsType.SelectedValue), txtOpenUrl.Text))
            ' The id is returned unchanged, since the update keeps the article's row.
            Return NewsId
        End Function

    End Class

End Namespace
