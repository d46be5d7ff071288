' Creates a news article in a column and serves as the base that a derived page overrides through
' LoadNews and SaveNews. On the first request, Load reads the column from the query string into
' view state, fills the property, role and score-type choices, calls LoadNews, and then binds the
' custom-field repeater. That order matters: any FieldValues that LoadNews fills are already in
' place when each custom field's row is rendered. On save, btnSave_Click validates the form and
' the required custom fields, stores any uploaded pictures into the picture text boxes, calls
' SaveNews (which reads every control through ReadNews), then stores special topics, custom values
' and remembered names before redirecting to the column's list.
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

        ''' <summary>Whether the user may put the article in special topics (the page's operation AddToSpecial): the page shows that part only then.</summary>
        Protected ReadOnly Property Operation_AddToSpecial As Boolean
            Get
                ' Creates a new Modules object and runs the check again on every read, against the
                ' current user and the page's RightPage.
                Return New Tordevik.MembershipModule.BLL.Modules().HasOperation(CurrentUser.UserId, RightPage, "AddToSpecial")
            End Get
        End Property

        ''' <summary>Where the pictures uploaded with the articles are kept.</summary>
        Private Const UploadFolder As String = "~/upload/news/"

        ''' <summary>The column whose articles the page goes back to.</summary>
        Protected Property ColumnId As Integer
            Get
                ' Restored from view state on postbacks, because the query string is read only on
                ' the first request; CInt of a missing entry gives 0.
                Return CInt(ViewState("ColumnId"))
            End Get
            Set(ByVal value As Integer)
                ViewState("ColumnId") = value
            End Set
        End Property

        Private Sub addnews_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then
                ' Val reads the leading number of the text, so a missing or non-numeric columnId
                ' gives column 0.
                ColumnId = Val(Request.QueryString("columnId"))
                chkProList.DataSource = Tordevik.DAL.NewsItemBll.Properties.GetList("PropertyName")
                chkProList.DataBind()
                chkLstUser.DataSource = New Tordevik.MembershipModule.BLL.Roles().GetRoles()
                chkLstUser.DataBind()
                ' Each score type adds one item to both lists, shown as "ExtScore" plus the number
                ' with the number as its value; ReadNews reads that value back with Val.
                For Each scoreType As Integer In Tordevik.DAL.PointCardBll.ScoreTypes
                    drpScoreMin.Items.Add(New ListItem("ExtScore" & scoreType, scoreType.ToString()))
                    drpSpendScore.Items.Add(New ListItem("ExtScore" & scoreType, scoreType.ToString()))
                Next
                ' Must run before the repeater binds, because ItemDataBound looks each field up in
                ' FieldValues and falls back to the field's default when the name is absent.
                LoadNews()
                ' A derived form may have no repeater, in which case this field is Nothing.
                If RepeaterCustomFields IsNot Nothing Then
                    RepeaterCustomFields.DataSource = CustomFields()
                    RepeaterCustomFields.DataBind()
                End If
                ' Encoded because a Literal writes its text into the page unchanged.
                litColumn.Text = Server.HtmlEncode(New Tordevik.DAL.NewsBll().GetColumnName(ColumnId))
                hyperLinkNewsList.NavigateUrl = "newslist.aspx?columnId=" & ColumnId
            End If
        End Sub

        ''' <summary>Fills the controls on the first request; a new article has the markup's defaults.</summary>
        Protected Overridable Sub LoadNews()
        End Sub

        ''' <summary>The values of the article's custom fields, by field name (none for a new article: their defaults are shown).</summary>
        Protected FieldValues As New Dictionary(Of String, String)

        ''' <summary>The custom fields of the column's field class, a row of RepeaterCustomFields each (none where the form has no such repeater).</summary>
        Private Function CustomFields() As DataTable
            Dim column As Tordevik.Entity.Node = New Tordevik.DAL.NodeBll().GetNode(ColumnId)
            ' Field class 0 is passed when the column is missing or the form has no repeater.
            ' btnSave_Click calls this same method, so the fields it validates and stores are the
            ' ones bound here.
            Return New Tordevik.DAL.CustomFieldBll().GetFields(If(column Is Nothing OrElse RepeaterCustomFields Is Nothing, 0, column.FieldClassId))
        End Function

        ''' <summary>A custom field's name and its control as a personalized form's field (<see cref="PersonalizedForm.dataadd"/>), holding its value or else its default.</summary>
        Private Sub RepeaterCustomFields_ItemDataBound(ByVal sender As Object, ByVal e As RepeaterItemEventArgs) Handles RepeaterCustomFields.ItemDataBound
            Dim field As DataRowView = TryCast(e.Item.DataItem, DataRowView)
            If field Is Nothing Then Return
            Dim value As String = Nothing
            ' A name with no entry in FieldValues takes the field's DefaultValue; for example, a
            ' new article with an empty FieldValues shows every default.
            If Not FieldValues.TryGetValue(field("FieldName"), value) Then value = field("DefaultValue")
            ' Only the label is encoded here; the control's HTML comes from FieldHtml as it
            ' stands.
            CType(e.Item.FindControl("LiteralCustomFieldLabel"), Literal).Text = Server.HtmlEncode(field("Name"))
            CType(e.Item.FindControl("LiteralCustomFieldControl"), Literal).Text = PersonalizedForm.dataadd.FieldHtml(field.Row, value)
        End Sub

        ''' <summary>The article's values (<see cref="Tordevik.DAL.NewsBll.EditColumns"/>) as the controls hold them.</summary>
        Protected Function ReadNews(ByVal newsType As Integer, ByVal openUrl As String) As Dictionary(Of String, Object)
            ' A title article (addtitlenews) has neither body nor introduction.
            Dim content As String = If(FCKContent Is Nothing, "", FCKContent.Text)
            Dim intro As String = If(txtintro Is Nothing, "", txtintro.Text)
            ' When the "0" choice is selected, the introduction is built from the body: tags are
            ' stripped by the regex and the first 200 characters kept. For example, "<p>Hi
            ' <b>you</b></p>" becomes "Hi you".
            If radSetIntro IsNot Nothing AndAlso radSetIntro.SelectedValue = "0" Then intro = Strings.Left(Text.RegularExpressions.Regex.Replace(content, "<[^>]*>", ""), 200)
            ' Values wrapped in Val turn blank or non-numeric text into 0, while the bare CInt
            ' conversions need numeric text. ChargeMode and RepeatMode are the index of the first
            ' checked button, or -1 when none is checked. AllowComment is true only for the first
            ' list item. IsDynamicView is true when the list is absent or its value begins with
            ' the literal prefix.
            Return New Dictionary(Of String, Object) From {
                {"Title", txtTitle.Text}, {"SubTitle", txtSubRTitle.Text}, {"NewsType", newsType}, {"OpenUrl", openUrl},
                {"Author", txtAuthor.Text}, {"Source", txtSource.Text}, {"Tags", txtTag.Text}, {"ImageUrl", txtImgUrl.Text},
                {"Thumbnails", txtThumbnails.Text}, {"Intro", intro}, {"Content", content}, {"MetaKeywords", txtMetaKey.Text},
                {"MetaDescription", txtMetaDis.Text}, {"ShowOrder", CInt(txtShowOrder.Text)}, {"State", CInt(RadState.SelectedValue)},
                {"AllowComment", radLstAllowComment.SelectedIndex = 0}, {"CommentRequireAudit", RadioButtonListCommentRequireAudit.SelectedValue = "1"},
                {"Properties", Checked(chkProList)}, {"AllCount", CInt(txtAllCount.Text)}, {"DayCount", CInt(txtDayCount.Text)},
                {"WeekCount", CInt(txtWeekCount.Text)}, {"MonthCount", CInt(Val(txtMonthCount.Text))}, {"PurView", CInt(rdpurView.SelectedValue)},
                {"ViewRoles", Checked(chkLstUser)}, {"LastEditUser", CurrentUser.UserName}, {"MinScoreType", CInt(Val(drpScoreMin.SelectedValue))}, {"MinScore", CInt(Val(txtMinScore.Text))},
                {"ChargeMode", Array.FindIndex(ChargeChoices(), Function(choice) choice.Checked)}, {"RepeatMode", Array.FindIndex(RepeatChoices(), Function(choice) choice.Checked)},
                {"ChargeHours", CInt(Val(txtHours.Text))}, {"ChargeTimes", CInt(Val(txtTimes.Text))}, {"ScoreType", CInt(Val(drpSpendScore.SelectedValue))}, {"SpendScore", CInt(Val(txtSpendScore.Text))},
                {"IsDynamicView", radLstView Is Nothing OrElse radLstView.SelectedValue.StartsWith("动态")}, {"DynamicTempletPage", If(txtDyModel Is Nothing, "", txtDyModel.Text)}, {"HtmlTempletPage", If(txtSilenceModel Is Nothing, "", txtSilenceModel.Text)}}
        End Function

        ''' <summary>The choices of how reading is charged (a least score, once, repeated), by the article's ChargeMode.</summary>
        Protected Function ChargeChoices() As RadioButton()
            ' The array position is the stored ChargeMode; for example, radOnce checked gives 1.
            ' Reordering this array changes what stored values mean.
            Return {radMinScore, radOnce, radRepeat}
        End Function

        ''' <summary>The kinds of a repeated charge (every N hours, every N reads, the two together, the two once), by the article's RepeatMode.</summary>
        Protected Function RepeatChoices() As RadioButton()
            ' Same indexing for RepeatMode: radAll checked gives 2.
            Return {radHours, radRead, radAll, radOnceOk}
        End Function

        ''' <summary>The values of the list's checked items, joined by commas.</summary>
        Private Shared Function Checked(ByVal list As CheckBoxList) As String
            ' For example, items A, B and C with A and C selected give "A,C"; with none selected
            ' the result is "".
            Return String.Join(",", list.Items.Cast(Of ListItem)().Where(Function(item) item.Selected).Select(Function(item) item.Value))
        End Function

        ''' <summary>Checks the list's items whose values <paramref name="values"/> (joined by commas) holds.</summary>
        Protected Shared Sub Check(ByVal list As CheckBoxList, ByVal values As String)
            For Each item As ListItem In list.Items
                ' Matches are exact with no trimming, so "1, 2" checks the item "1" but not "2",
                ' because " 2" keeps its space. Every item not named is unchecked.
                item.Selected = Array.IndexOf(values.Split(","c), item.Value) >= 0
            Next
        End Sub

        ''' <summary>Adds the author, the source and the tags that the user chose to remember to their lists, where missing.</summary>
        Private Sub RememberNames()
            ' Stored only when the box is checked, the text is non-empty and Exists finds no
            ' author of that name; the source below follows the same rule.
            If chkRemeberAuthor.Checked AndAlso txtAuthor.Text <> "" AndAlso Not Tordevik.DAL.NewsItemBll.Authors.Exists("AuthorName", txtAuthor.Text, 0) Then
                Tordevik.DAL.NewsItemBll.Authors.Save(0, New Dictionary(Of String, Object) From {{"AuthorName", txtAuthor.Text}})
            End If
            If chkRemeberSource.Checked AndAlso txtSource.Text <> "" AndAlso Not Tordevik.DAL.NewsItemBll.Sources.Exists("SourceName", txtSource.Text, 0) Then
                Tordevik.DAL.NewsItemBll.Sources.Save(0, New Dictionary(Of String, Object) From {{"SourceName", txtSource.Text}})
            End If
            If Not chkRemeberTag.Checked Then Return
            ' Tags are split on commas, trimmed, with blanks and duplicates dropped; for example,
            ' "a, b,,a" gives "a" and "b".
            For Each tag As String In txtTag.Text.Split(","c).Select(Function(name) name.Trim()).Where(Function(name) name <> "").Distinct()
                If Not Tordevik.DAL.NewsItemBll.Tags.Exists("Tag", tag, 0) Then Tordevik.DAL.NewsItemBll.Tags.Save(0, New Dictionary(Of String, Object) From {{"Tag", tag}})
            Next
        End Sub

        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' A False result from ArePictures, which receives the two upload controls, ends the
            ' save with nothing written.
            If Not Page.IsValid OrElse Not ArePictures("文章", "newslist.aspx?columnId=" & ColumnId, FileUploadImage, FileUploadThumbnails) Then Return
            Dim values As New Dictionary(Of String, String)
            ' Required custom fields are checked before any file or article is stored, so a
            ' refusal leaves no partial save.
            For Each field As DataRow In CustomFields().Rows
                values(field("FieldName").ToString()) = PersonalizedForm.dataadd.PostedValue(field)
                If CBool(field("IsRequired")) AndAlso values(field("FieldName").ToString()).Trim() = "" Then
                    ' Request.RawUrl sends the user back to this same page with its query string.
                    ShowMessage("文章", field("Name").ToString() & "不能为空。", Request.RawUrl)
                    Return
                End If
            Next
            ' An uploaded image replaces whatever address was typed, because ReadNews reads the
            ' address from the text box.
            If FileUploadImage.HasFile Then txtImgUrl.Text = SaveUpload(FileUploadImage, UploadFolder)
            ' A thumbnail upload wins. Otherwise, when the box is checked and an image was
            ' uploaded, a thumbnail is made from that image using the stored width, height and
            ' watermark settings. In any other case the typed address stays.
            If FileUploadThumbnails.HasFile Then
                txtThumbnails.Text = SaveUpload(FileUploadThumbnails, UploadFolder)
            ElseIf CheckBoxAutoReleaseThumbnails.Checked AndAlso FileUploadImage.HasFile Then
                Dim settings As DataRow = New Tordevik.DAL.NewsBll().GetUploadSettings()
                txtThumbnails.Text = SaveThumbnail(FileUploadImage, UploadFolder, CInt(settings("ThumbnailWidth")), CInt(settings("ThumbnailHeight")), CBool(settings("EnableWaterMark")))
            End If
            ' Runs after the upload addresses are written into the text boxes, and the returned id
            ' is needed by the three calls that follow.
            Dim newsId As Integer = SaveNews()
            Call New Tordevik.DAL.SpecialBll().SetNewsSpecials(newsId, hiddenFieldSpecialID.Value)
            Call New Tordevik.DAL.NewsBll().SaveFieldValues(newsId, values)
            RememberNames()
            Response.Redirect("newslist.aspx?columnId=" & ColumnId)
        End Sub

        ''' <summary>Stores the article; its id.</summary>
        Protected Overridable Function SaveNews() As Integer
            ' A full article is stored as NewsType 1 with no open URL.
            Return New Tordevik.DAL.NewsBll().Add(ColumnId, CurrentUser.UserName, ReadNews(1, ""))
        End Function

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("newslist.aspx?columnId=" & ColumnId)
        End Sub

    End Class

End Namespace
