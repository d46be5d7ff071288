Namespace Manage.News

    ''' <summary>~/admin/News/addnews.aspx?columnId=N: a new article of the column; base of the article edit page.</summary>
    Public Class addnews
        Inherits Base

        Protected WithEvents CheckBoxAutoReleaseThumbnails As CheckBox
        Protected WithEvents Div14 As HtmlGenericControl
        Protected WithEvents Div4 As HtmlGenericControl
        Protected WithEvents Div9 As HtmlGenericControl
        Protected WithEvents FCKContent As TextBox
        Protected WithEvents FileUploadImage As FileUpload
        Protected WithEvents FileUploadThumbnails As FileUpload
        Protected WithEvents HiddenFieldRelationSpecial As HiddenField
        Protected WithEvents RadState As RadioButtonList
        Protected WithEvents RadioButtonListCommentRequireAudit As RadioButtonList
        Protected WithEvents RepeaterCustomFields As Repeater
        Protected WithEvents ValidatorContainer1 As Global.Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer17 As Global.Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer19 As Global.Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer2 As Global.Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer3 As Global.Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer4 As Global.Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer5 As Global.Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer6 As Global.Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack As Global.Tordevik.Control.Button
        Protected WithEvents btnSave As Global.Tordevik.Control.Button
        Protected WithEvents chkAllowPic As CheckBox
        Protected WithEvents chkLstUser As CheckBoxList
        Protected WithEvents chkProList As CheckBoxList
        Protected WithEvents chkRemeberAuthor As CheckBox
        Protected WithEvents chkRemeberSource As CheckBox
        Protected WithEvents chkRemeberTag As CheckBox
        Protected WithEvents drpScoreMin As DropDownList
        Protected WithEvents drpSpendScore As DropDownList
        Protected WithEvents hiddenFieldSpecialID As HiddenField
        Protected WithEvents hyperLinkNewsList As HyperLink
        Protected WithEvents litColumn As Literal
        Protected WithEvents litCue As Literal
        Protected WithEvents radAll As RadioButton
        Protected WithEvents radHours As RadioButton
        Protected WithEvents radLstAllowComment As RadioButtonList
        Protected WithEvents radLstView As RadioButtonList
        Protected WithEvents radMinScore As RadioButton
        Protected WithEvents radOnce As RadioButton
        Protected WithEvents radOnceOk As RadioButton
        Protected WithEvents radRead As RadioButton
        Protected WithEvents radRepeat As RadioButton
        Protected WithEvents radSetIntro As RadioButtonList
        Protected WithEvents rdpurView As RadioButtonList
        Protected WithEvents sumSiteSetting As Global.Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtAllCount As Global.Tordevik.Control.TextBox
        Protected WithEvents txtAllCountTip As HtmlGenericControl
        Protected WithEvents txtAuthor As Global.Tordevik.Control.TextBox
        Protected WithEvents txtDayCount As Global.Tordevik.Control.TextBox
        Protected WithEvents txtDayCountTip As HtmlGenericControl
        Protected WithEvents txtDyModel As Global.Tordevik.Control.TextBox
        Protected WithEvents txtHours As TextBox
        Protected WithEvents txtHoursTip As HtmlGenericControl
        Protected WithEvents txtImgUrl As Global.Tordevik.Control.TextBox
        Protected WithEvents txtMetaDis As Global.Tordevik.Control.TextBox
        Protected WithEvents txtMetaKey As Global.Tordevik.Control.TextBox
        Protected WithEvents txtMinScore As TextBox
        Protected WithEvents txtMonthCount As Global.Tordevik.Control.TextBox
        Protected WithEvents txtMonthCountTip As HtmlGenericControl
        Protected WithEvents txtShowOrder As Global.Tordevik.Control.TextBox
        Protected WithEvents txtShowOrderTip As HtmlGenericControl
        Protected WithEvents txtSilenceModel As Global.Tordevik.Control.TextBox
        Protected WithEvents txtSource As Global.Tordevik.Control.TextBox
        Protected WithEvents txtSpendScore As TextBox
        Protected WithEvents txtSpendScoreTip As HtmlGenericControl
        Protected WithEvents txtSubRTitle As Global.Tordevik.Control.TextBox
        Protected WithEvents txtTag As Global.Tordevik.Control.TextBox
        Protected WithEvents txtTagTip As HtmlGenericControl
        Protected WithEvents txtThumbnails As Global.Tordevik.Control.TextBox
        Protected WithEvents txtTimes As TextBox
        Protected WithEvents txtTitle As Global.Tordevik.Control.TextBox
        Protected WithEvents txtTitleTip As HtmlGenericControl
        Protected WithEvents txtWeekCount As Global.Tordevik.Control.TextBox
        Protected WithEvents txtWeekCountTip As HtmlGenericControl
        Protected WithEvents txtintro As Global.Tordevik.Control.TextBox

        ''' <summary>Whether the user may put the article in special topics (holds the right to their list): the page shows that part only then.</summary>
        Protected ReadOnly Property Operation_AddToSpecial As Boolean
            Get
                Return New Tordevik.MembershipModule.BLL.Modules().HasRight(CurrentUser.UserId, "Special/speciallist.aspx")
            End Get
        End Property

        ''' <summary>The column whose articles the page goes back to.</summary>
        Protected Property ColumnId As Integer
            Get
                Return CInt(ViewState("ColumnId"))
            End Get
            Set(ByVal value As Integer)
                ViewState("ColumnId") = value
            End Set
        End Property

        Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then
                ColumnId = Val(Request.QueryString("columnId"))
                LoadNews()
                litColumn.Text = Server.HtmlEncode(New Tordevik.DAL.NewsBll().GetColumnName(ColumnId))
                hyperLinkNewsList.NavigateUrl = "newslist.aspx?columnId=" & ColumnId
            End If
        End Sub

        ''' <summary>Fills the controls on the first request; a new article has the markup's defaults.</summary>
        Protected Overridable Sub LoadNews()
        End Sub

        ''' <summary>The article's values (<see cref="Tordevik.DAL.NewsBll.EditColumns"/>) as the controls hold them.</summary>
        Protected Function ReadNews(ByVal newsType As Integer, ByVal openUrl As String) As Dictionary(Of String, Object)
            Dim intro As String = txtintro.Text
            If radSetIntro.SelectedValue = "0" Then intro = Strings.Left(Text.RegularExpressions.Regex.Replace(FCKContent.Text, "<[^>]*>", ""), 200)
            Return New Dictionary(Of String, Object) From {
                {"Title", txtTitle.Text}, {"SubTitle", txtSubRTitle.Text}, {"NewsType", newsType}, {"OpenUrl", openUrl},
                {"Author", txtAuthor.Text}, {"Source", txtSource.Text}, {"Tags", txtTag.Text}, {"ImageUrl", txtImgUrl.Text},
                {"Thumbnails", txtThumbnails.Text}, {"Intro", intro}, {"Content", FCKContent.Text}, {"MetaKeywords", txtMetaKey.Text},
                {"MetaDescription", txtMetaDis.Text}, {"ShowOrder", CInt(txtShowOrder.Text)}, {"State", CInt(RadState.SelectedValue)},
                {"AllowComment", radLstAllowComment.SelectedIndex = 0}, {"CommentRequireAudit", RadioButtonListCommentRequireAudit.SelectedValue = "1"},
                {"LastEditUser", CurrentUser.UserName}}
        End Function

        Protected Overridable Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            Call New Tordevik.DAL.NewsBll().Add(ColumnId, CurrentUser.UserName, ReadNews(1, ""))
            Response.Redirect("newslist.aspx?columnId=" & ColumnId)
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("newslist.aspx?columnId=" & ColumnId)
        End Sub

    End Class

End Namespace
