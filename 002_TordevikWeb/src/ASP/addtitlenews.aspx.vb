' Builds and renders the admin form for adding a title-only news article. The page sits on top of
' the base addtitlenews class, which declares the control fields and the save and back click
' handlers that this class fills in and wires up. The first construction reads the shared string
' resource and the file-dependency list. FrameworkInitialize then points the page at that
' resource, sets the master page and registers two content templates. The "content" builder
' creates 61 controls in a fixed order and installs __RenderContent2, which interleaves resource
' slices, literal HTML and script, and those controls by index. Scripts reach controls through
' their ClientID values, and validator containers reach inputs and the summary by ID string, so
' renaming or reordering a control must be mirrored in the render method.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Tordevik.Control.Validator

Namespace Global.ASP
    ''' <summary>
    ''' 新增标题文章
    ''' </summary>
    Public Class admin_news_addtitlenews_aspx
        Inherits Tordevik.Web.Manage.News.addtitlenews
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Shared guard for the one-time setup in the constructor. Because it is Shared, once any
        ''' instance sets it to True, every later instance in the same application domain skips the
        ''' resource read and the dependency wrapping.
        ''' </summary>
        Private Shared _initialized As Boolean
        ''' <summary>
        ''' Holds what ReadStringResource returned. FrameworkInitialize passes it to
        ''' SetStringResourcePointer, which is what lets every WriteUTF8ResourceString call in
        ''' __RenderContent2 pull its offset and length slice from this one object.
        ''' </summary>
        Private Shared _stringResource As Object
        ''' <summary>
        ''' Wrapped form of the four dependency paths, built once and then added to each page
        ''' instance in FrameworkInitialize.
        ''' </summary>
        Private Shared _fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, before the shared check, so each page object knows its own
            ' app-relative path and not only the first one.
            MyBase.AppRelativeVirtualPath = "~/admin/News/addtitlenews.aspx"
            ' Only the first construction pays for the resource read and the dependency wrapping.
            ' Later instances reuse the two shared fields as they are.
            If Not _initialized Then
                _stringResource = MyBase.ReadStringResource()
                ' In VB an array bound of 3 gives four slots, indexes 0 through 3, which matches
                ' the four paths below. Adding a dependency means raising the bound as well.
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/News/addtitlenews.aspx"
                ' The MasterPageFile "../form.master" set in __BuildControlTree resolves from
                ' ~/admin/News/ to this same ~/admin/form.master entry.
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                _fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                ' The flag is raised only after both shared fields are assigned, so a later
                ' instance never sees it set while those fields are still empty.
                _initialized = True
            End If
        End Sub

        '''<summary>
        '''Profile 属性。
        '''</summary>
        Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
            Get
                ' CType on a reference type throws InvalidCastException if Context.Profile is some
                ' other profile class, and passes Nothing through unchanged.
                Return CType(Me.Context.Profile,Global.System.Web.Profile.DefaultProfile)
            End Get
        End Property

        '''<summary>
        '''ApplicationInstance 属性。
        '''</summary>
        Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
            Get
                ' Returns the HttpApplication object that is handling the current request, taken
                ' straight from the page's context.
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControlhyperLinkNewsList() As HyperLink
            ' Each builder stores its new control in the inherited field of the same name before
            ' configuring it. Base-class code that reads hyperLinkNewsList, txtTitle and so on
            ' therefore reaches the very instance placed in the tree.
            Dim ctrl As New HyperLink()
            hyperLinkNewsList = ctrl
            ctrl.TemplateControl = Me
            ' ApplyStyleSheetSkin applies the page's style-sheet theme skin for this control type.
            ' Builders for literals, hidden fields and HTML spans or divs do not call it.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "hyperLinkNewsList"
            Dim parser As IParserAccessor = ctrl
            ' The link's visible text is added as a child literal. No NavigateUrl is set in this
            ' builder.
            parser.AddParsedSubObject(New LiteralControl("文章管理"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal container As Control)
            ' Fills the "navigator" placeholder with a three-part breadcrumb: a leading text
            ' literal, the article-management link, and a trailing text literal.
            Dim parser As IParserAccessor = container
            ' LiteralControl text is written as raw HTML, which is why the separator is the entity
            ' &gt; and not a bare ">".
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;"))
            Dim newsListLink As HyperLink = __BuildControlhyperLinkNewsList()
            parser.AddParsedSubObject(newsListLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    &gt; 新增标题文章" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControllitColumn() As Literal
            Dim ctrl As New Literal()
            ' No Text is given here. The control is child 0 of the content template, so whatever
            ' text it holds at render time appears right after the opening script block written by
            ' __RenderContent2.
            litColumn = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "litColumn"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkAllowPic() As CheckBox
            Dim ctrl As New CheckBox()
            chkAllowPic = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkAllowPic"
            ' IAttributeAccessor.SetAttribute adds a raw onclick attribute to the rendered
            ' checkbox. The same changePictureState function is also called once when the document
            ' loads, from the script at the end of __RenderContent2, so the picture fields start
            ' in a state that matches the box.
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("onclick", "changePictureState(this)")
            ctrl.Text = "图片文章"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtShowOrder() As Tordevik.Control.TextBox
            Dim ctrl As New Tordevik.Control.TextBox()
            txtShowOrder = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtShowOrder"
            ' Right-aligned text with a default of "0". That default already passes the
            ' non-negative number check attached through ValidatorContainer1 when the form first
            ' appears.
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: right;")
            ctrl.Text = "0"
            ctrl.Width = New Unit(25.0, UnitType.Pixel)
            ' The tooltip is set explicitly to an empty string.
            ctrl.ToolTip = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtShowOrderTip() As HtmlGenericControl
            ' An empty span with an ID. It renders as child 3, directly after the show-order box,
            ' so it can serve as a message target next to that field.
            Dim ctrl As New HtmlGenericControl("span")
            txtShowOrderTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtShowOrderTip"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlShowOrderNumberValidator() As InputNumberClientValidator
            Dim validator As New InputNumberClientValidator()
            ' Only an ErrorMessage is set; no range is configured here. The text tells the user
            ' the weight must be an integer greater than or equal to 0.
            validator.ErrorMessage = "权重只能为大于等于0的整数。"
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlShowOrderValidators(ByVal validators As ClientValidatorCollection)
            ' Like the other *Validators helpers, this adds exactly one validator to the
            ' container's ClientValidatorCollection.
            Dim validator As InputNumberClientValidator = __BuildControlShowOrderNumberValidator()
            validators.Add(validator)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer1() As ValidatorContainer
            Dim ctrl As New ValidatorContainer()
            ValidatorContainer1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ' The show-order, title, URL and four counter containers set Nullable to False. The
            ' hours and spend-score containers leave it at the control's default.
            ctrl.Nullable = False
            ctrl.ID = "ValidatorContainer1"
            ctrl.Description = "请填写权重。按权重排序时，权重越大越靠前。"
            ' ControlToValidate is matched by ID string, so it must stay equal to the ID set in
            ' __BuildControltxtShowOrder.
            ctrl.ControlToValidate = "txtShowOrder"
            ' ContainerId must equal "sumSiteSetting", the ID of the ValidatorSummary built near
            ' the end. Every container on this page points there, so renaming the summary breaks
            ' all of them at once.
            ctrl.ContainerId = "sumSiteSetting"
            __BuildControlShowOrderValidators(ctrl.Validators)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHiddenFieldRelationSpecial() As HiddenField
            Dim ctrl As New HiddenField()
            ' Its ClientID is written into the page script further down in __RenderContent2, so
            ' scripts can read or write its value from the browser.
            HiddenFieldRelationSpecial = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "HiddenFieldRelationSpecial"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtTitle() As Tordevik.Control.TextBox
            Dim ctrl As New Tordevik.Control.TextBox()
            txtTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtTitle"
            ' The 100-character limit matches UpperBound 100 on the title's string validator.
            ctrl.MaxLength = 100
            ctrl.Width = New Unit(400.0, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtTitleTip() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            txtTitleTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtTitleTip"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTitleStringValidator() As InputStringClientValidator
            Dim validator As New InputStringClientValidator()
            validator.ErrorMessage = "文章标题不能为空，长度在1-100个字符。"
            ' Worked bounds: an empty title has length 0, which is below LowerBound 1 and fails. A
            ' 1-character title passes, and a 100-character title sits exactly on UpperBound and
            ' passes.
            validator.LowerBound = 1
            validator.UpperBound = 100
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTitleValidators(ByVal validators As ClientValidatorCollection)
            Dim validator As InputStringClientValidator = __BuildControlTitleStringValidator()
            validators.Add(validator)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer19() As ValidatorContainer
            Dim ctrl As New ValidatorContainer()
            ValidatorContainer19 = ctrl
            ' The title container follows the same pattern as ValidatorContainer1: it is not
            ' nullable, it is tied to txtTitle by ID, and it reports to sumSiteSetting.
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Nullable = False
            ctrl.ID = "ValidatorContainer19"
            ctrl.ControlToValidate = "txtTitle"
            ctrl.ContainerId = "sumSiteSetting"
            __BuildControlTitleValidators(ctrl.Validators)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSubRTitle() As Tordevik.Control.TextBox
            Dim ctrl As New Tordevik.Control.TextBox()
            txtSubRTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtSubRTitle"
            ' The subtitle box shares the title's 100-character limit and 400-pixel width, but no
            ' validator container is tied to it.
            ctrl.MaxLength = 100
            ctrl.Width = New Unit(400.0, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtOpenUrl() As Tordevik.Control.TextBox
            Dim ctrl As New Tordevik.Control.TextBox()
            txtOpenUrl = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtOpenUrl"
            ctrl.Width = New Unit(400.0, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtOpenUrlTip() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            txtOpenUrlTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtOpenUrlTip"
            Dim parser As IParserAccessor = ctrl
            ' The tip span starts with a single space literal as its only child.
            parser.AddParsedSubObject(New LiteralControl(" "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlOpenUrlStringValidator() As InputStringClientValidator
            Dim validator As New InputStringClientValidator()
            ' Only the message is set; no length bounds are configured. The message says the link
            ' address must not be empty, and this container also sets Nullable to False.
            validator.ErrorMessage = "链接地址不能为空。"
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlOpenUrlValidators(ByVal validators As ClientValidatorCollection)
            Dim validator As InputStringClientValidator = __BuildControlOpenUrlStringValidator()
            validators.Add(validator)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer8() As ValidatorContainer
            Dim ctrl As New ValidatorContainer()
            ValidatorContainer8 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Nullable = False
            ctrl.ID = "ValidatorContainer8"
            ctrl.ControlToValidate = "txtOpenUrl"
            ctrl.ContainerId = "sumSiteSetting"
            __BuildControlOpenUrlValidators(ctrl.Validators)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtImgUrl() As Tordevik.Control.TextBox
            Dim ctrl As New Tordevik.Control.TextBox()
            txtImgUrl = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtImgUrl"
            ' The image URL box allows up to 500 characters, the same as txtThumbnails. The
            ' select-image icon written next to it passes this box's ClientID to
            ' showSelectFileDialog.
            ctrl.MaxLength = 500
            ctrl.Text = ""
            ctrl.Width = New Unit(400.0, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlFileUploadImage() As FileUpload
            Dim ctrl As New FileUpload()
            ' This upload control is rendered inside the span with id spanImageUrlUpload, separate
            ' from the span that holds the URL text box.
            FileUploadImage = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "FileUploadImage"
            ctrl.Width = New Unit(400.0, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxAutoReleaseThumbnails() As CheckBox
            Dim ctrl As New CheckBox()
            CheckBoxAutoReleaseThumbnails = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "CheckBoxAutoReleaseThumbnails"
            ' Starts checked. The script in __RenderContent2 checks this box's state, through its
            ' ClientID, inside a branch that first tests whether chkAllowPic is checked.
            ctrl.Checked = True
            ctrl.Text = "自动生成缩略图"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtThumbnails() As Tordevik.Control.TextBox
            Dim ctrl As New Tordevik.Control.TextBox()
            txtThumbnails = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtThumbnails"
            ctrl.MaxLength = 500
            ctrl.Text = ""
            ctrl.Width = New Unit(400.0, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlFileUploadThumbnails() As FileUpload
            Dim ctrl As New FileUpload()
            ' The second upload control, rendered inside the span with id spanThumbnailsUpload.
            FileUploadThumbnails = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "FileUploadThumbnails"
            ctrl.Width = New Unit(400.0, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtTag() As Tordevik.Control.TextBox
            Dim ctrl As New Tordevik.Control.TextBox()
            txtTag = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtTag"
            ' The page script fills this box. It appends ",value" when the box already has text
            ' and sets the value outright when it is empty.
            ctrl.Text = ""
            ctrl.MaxLength = 100
            ctrl.Width = New Unit(400.0, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkRemeberTag() As CheckBox
            Dim ctrl As New CheckBox()
            chkRemeberTag = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkRemeberTag"
            ' This checkbox has no Text. The render method writes the "记忆" label right after it,
            ' while the author and source checkboxes carry that label in their own Text.
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtTagTip() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            txtTagTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtTagTip"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "msgNone")
            Dim parser As IParserAccessor = ctrl
            ' The div uses class msgNone. The hint tells users to separate keywords with an ASCII
            ' comma, as in "音乐,mp3,下载", which matches the "," that the tag-append script inserts.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                请填写关键字。例如：""音乐,mp3,下载""，请使用英文"",""分隔各关键字，可以为空。" & vbCrLf & "                            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtAuthor() As Tordevik.Control.TextBox
            Dim ctrl As New Tordevik.Control.TextBox()
            txtAuthor = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtAuthor"
            ctrl.Text = ""
            ' The author box is limited to 50 characters and the source box below to 30. Neither
            ' has a validator container.
            ctrl.MaxLength = 50
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkRemeberAuthor() As CheckBox
            Dim ctrl As New CheckBox()
            chkRemeberAuthor = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkRemeberAuthor"
            ' Text is set on the control, unlike chkRemeberTag, so no separate label literal
            ' follows it when rendering.
            ctrl.Text = "记忆"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSource() As Tordevik.Control.TextBox
            Dim ctrl As New Tordevik.Control.TextBox()
            txtSource = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtSource"
            ctrl.Text = ""
            ctrl.MaxLength = 30
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkRemeberSource() As CheckBox
            Dim ctrl As New CheckBox()
            chkRemeberSource = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkRemeberSource"
            ctrl.Text = "记忆"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkProList() As CheckBoxList
            Dim ctrl As New CheckBoxList()
            chkProList = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkProList"
            ' Flow layout with a horizontal direction lays the options out inline. No items are
            ' added here; when data-bound, each item takes both its text and its value from
            ' PropertyName.
            ctrl.RepeatLayout = RepeatLayout.Flow
            ctrl.RepeatDirection = RepeatDirection.Horizontal
            ctrl.DataTextField = "PropertyName"
            ctrl.DataValueField = "PropertyName"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtMetaKey() As Tordevik.Control.TextBox
            Dim ctrl As New Tordevik.Control.TextBox()
            txtMetaKey = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtMetaKey"
            ctrl.Text = ""
            ' The width is a percentage (97%), not pixels, so the box follows its container's
            ' width.
            ctrl.Width = New Unit(97.0, UnitType.Percentage)
            ctrl.MaxLength = 120
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtMetaDis() As Tordevik.Control.TextBox
            Dim ctrl As New Tordevik.Control.TextBox()
            txtMetaDis = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtMetaDis"
            ctrl.Text = ""
            ' A multi-line box for the description, 45 pixels tall and 97% wide.
            ctrl.TextMode = TextBoxMode.MultiLine
            ctrl.Height = New Unit(45.0, UnitType.Pixel)
            ctrl.Width = New Unit(97.0, UnitType.Percentage)
            ctrl.MaxLength = 500
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadStateDraftItem() As ListItem
            Dim item As New ListItem()
            ' The article state values run "1", "2", "3". ChrW(160) is a non-breaking space
            ' appended to each label so the next radio button does not sit flush against the text.
            item.Value = "1"
            item.Text = "内容草稿" & ChrW(160)
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadStatePendingItem() As ListItem
            Dim item As New ListItem()
            item.Value = "2"
            item.Text = "等待审核" & ChrW(160)
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadStateApprovedItem() As ListItem
            Dim item As New ListItem()
            item.Value = "3"
            ' Only this item is preselected, so a new article defaults to state value "3" unless
            ' the user picks another.
            item.Selected = True
            item.Text = "审核通过" & ChrW(160)
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlRadStateItems(ByVal items As ListItemCollection)
            Dim draftItem As ListItem = __BuildControlRadStateDraftItem()
            items.Add(draftItem)
            Dim pendingItem As ListItem = __BuildControlRadStatePendingItem()
            items.Add(pendingItem)
            Dim approvedItem As ListItem = __BuildControlRadStateApprovedItem()
            items.Add(approvedItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadState() As RadioButtonList
            Dim ctrl As New RadioButtonList()
            RadState = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadState"
            ' With three items and RepeatColumns 3 in flow layout, all three states render on a
            ' single row.
            ctrl.RepeatColumns = 3
            ctrl.RepeatLayout = RepeatLayout.Flow
            __BuildControlRadStateItems(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlAllowCommentYesItem() As ListItem
            Dim item As New ListItem()
            ' No Value is set on either item. ListItem.Value falls back to Text, so the posted
            ' choice reads "是" or "否" rather than a number.
            item.Selected = True
            item.Text = "是"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlAllowCommentNoItem() As ListItem
            Dim item As New ListItem()
            item.Text = "否"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlAllowCommentItems(ByVal items As ListItemCollection)
            Dim yesItem As ListItem = __BuildControlAllowCommentYesItem()
            items.Add(yesItem)
            Dim noItem As ListItem = __BuildControlAllowCommentNoItem()
            items.Add(noItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlradLstAllowComment() As RadioButtonList
            Dim ctrl As New RadioButtonList()
            radLstAllowComment = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radLstAllowComment"
            ctrl.RepeatColumns = 2
            ctrl.RepeatLayout = RepeatLayout.Flow
            __BuildControlAllowCommentItems(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCommentAuditYesItem() As ListItem
            Dim item As New ListItem()
            ' Unlike the allow-comment list, these items carry explicit values "1" and "0". "0"
            ' (no audit required) is the preselected one.
            item.Value = "1"
            item.Text = "是"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCommentAuditNoItem() As ListItem
            Dim item As New ListItem()
            item.Value = "0"
            item.Selected = True
            item.Text = "否"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlCommentAuditItems(ByVal items As ListItemCollection)
            Dim yesItem As ListItem = __BuildControlCommentAuditYesItem()
            items.Add(yesItem)
            Dim noItem As ListItem = __BuildControlCommentAuditNoItem()
            items.Add(noItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadioButtonListCommentRequireAudit() As RadioButtonList
            Dim ctrl As New RadioButtonList()
            RadioButtonListCommentRequireAudit = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadioButtonListCommentRequireAudit"
            ctrl.RepeatColumns = 2
            ctrl.RepeatLayout = RepeatLayout.Flow
            __BuildControlCommentAuditItems(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtAllCount() As Tordevik.Control.TextBox
            Dim ctrl As New Tordevik.Control.TextBox()
            txtAllCount = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtAllCount"
            ' The click counters start at "0". Their number validators sit inside the matching tip
            ' spans, not directly in the content.
            ctrl.Text = "0"
            ctrl.Width = New Unit(100.0, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlAllCountNumberValidator() As InputNumberClientValidator
            Dim validator As New InputNumberClientValidator()
            ' The all-time, day, week and month counters all share this "must be a number"
            ' message.
            validator.ErrorMessage = "点击数应为数字。"
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlAllCountValidators(ByVal validators As ClientValidatorCollection)
            Dim validator As InputNumberClientValidator = __BuildControlAllCountNumberValidator()
            validators.Add(validator)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer3() As ValidatorContainer
            Dim ctrl As New ValidatorContainer()
            ValidatorContainer3 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ValidatorContainer3"
            ' Tied to the summary and to txtAllCount by ID strings, as with the other containers.
            ctrl.ContainerId = "sumSiteSetting"
            ctrl.Nullable = False
            ctrl.ControlToValidate = "txtAllCount"
            __BuildControlAllCountValidators(ctrl.Validators)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtAllCountTip() As HtmlGenericControl
            ' The tip span wraps its validator container between two whitespace literals, so the
            ' container renders inside the span. ValidatorContainer1, 19 and 8, by contrast, are
            ' direct children of the content.
            Dim ctrl As New HtmlGenericControl("span")
            txtAllCountTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtAllCountTip"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim validatorContainer As ValidatorContainer = __BuildControlValidatorContainer3()
            parser.AddParsedSubObject(validatorContainer)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtDayCount() As Tordevik.Control.TextBox
            Dim ctrl As New Tordevik.Control.TextBox()
            txtDayCount = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtDayCount"
            ctrl.Text = "0"
            ctrl.Width = New Unit(100.0, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDayCountNumberValidator() As InputNumberClientValidator
            Dim validator As New InputNumberClientValidator()
            validator.ErrorMessage = "点击数应为数字。"
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlDayCountValidators(ByVal validators As ClientValidatorCollection)
            Dim validator As InputNumberClientValidator = __BuildControlDayCountNumberValidator()
            validators.Add(validator)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer4() As ValidatorContainer
            Dim ctrl As New ValidatorContainer()
            ValidatorContainer4 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ValidatorContainer4"
            ctrl.ContainerId = "sumSiteSetting"
            ctrl.Nullable = False
            ctrl.ControlToValidate = "txtDayCount"
            __BuildControlDayCountValidators(ctrl.Validators)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtDayCountTip() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            txtDayCountTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtDayCountTip"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            ' Same span-wraps-container layout as the all-count tip, here for the day counter.
            Dim validatorContainer As ValidatorContainer = __BuildControlValidatorContainer4()
            parser.AddParsedSubObject(validatorContainer)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtWeekCount() As Tordevik.Control.TextBox
            Dim ctrl As New Tordevik.Control.TextBox()
            txtWeekCount = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtWeekCount"
            ctrl.Text = "0"
            ctrl.Width = New Unit(100.0, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlWeekCountNumberValidator() As InputNumberClientValidator
            Dim validator As New InputNumberClientValidator()
            validator.ErrorMessage = "点击数应为数字。"
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlWeekCountValidators(ByVal validators As ClientValidatorCollection)
            Dim validator As InputNumberClientValidator = __BuildControlWeekCountNumberValidator()
            validators.Add(validator)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer5() As ValidatorContainer
            Dim ctrl As New ValidatorContainer()
            ValidatorContainer5 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ValidatorContainer5"
            ctrl.ContainerId = "sumSiteSetting"
            ctrl.Nullable = False
            ctrl.ControlToValidate = "txtWeekCount"
            __BuildControlWeekCountValidators(ctrl.Validators)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtWeekCountTip() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            txtWeekCountTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtWeekCountTip"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            ' Same layout again, for the week counter.
            Dim validatorContainer As ValidatorContainer = __BuildControlValidatorContainer5()
            parser.AddParsedSubObject(validatorContainer)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtMonthCount() As Tordevik.Control.TextBox
            Dim ctrl As New Tordevik.Control.TextBox()
            txtMonthCount = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtMonthCount"
            ctrl.Text = "0"
            ctrl.Width = New Unit(100.0, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlMonthCountNumberValidator() As InputNumberClientValidator
            Dim validator As New InputNumberClientValidator()
            validator.ErrorMessage = "点击数应为数字。"
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlMonthCountValidators(ByVal validators As ClientValidatorCollection)
            Dim validator As InputNumberClientValidator = __BuildControlMonthCountNumberValidator()
            validators.Add(validator)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer6() As ValidatorContainer
            Dim ctrl As New ValidatorContainer()
            ValidatorContainer6 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ValidatorContainer6"
            ctrl.ContainerId = "sumSiteSetting"
            ctrl.Nullable = False
            ctrl.ControlToValidate = "txtMonthCount"
            __BuildControlMonthCountValidators(ctrl.Validators)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtMonthCountTip() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            txtMonthCountTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtMonthCountTip"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            ' Same layout again, for the month counter.
            Dim validatorContainer As ValidatorContainer = __BuildControlValidatorContainer6()
            parser.AddParsedSubObject(validatorContainer)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPurViewInheritItem() As ListItem
            Dim item As New ListItem()
            ' The view-permission values run "0" to "3", with "0" (inherit the column setting)
            ' preselected. Every item calls isUser(this) on click, and the rendered isUser shows
            ' the rows trUser and trScore when the clicked value is "3", the user-group option.
            item.Value = "0"
            item.Selected = True
            DirectCast(item, IAttributeAccessor).SetAttribute("onclick", "isUser(this)")
            item.Text = "继承栏目设置" & ChrW(160) & ChrW(160)
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPurViewOpenItem() As ListItem
            Dim item As New ListItem()
            item.Value = "1"
            DirectCast(item, IAttributeAccessor).SetAttribute("onclick", "isUser(this)")
            item.Text = "开放浏览" & ChrW(160) & ChrW(160)
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPurViewLoginItem() As ListItem
            Dim item As New ListItem()
            item.Value = "2"
            DirectCast(item, IAttributeAccessor).SetAttribute("onclick", "isUser(this)")
            item.Text = "登录浏览" & ChrW(160) & ChrW(160)
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPurViewGroupItem() As ListItem
            Dim item As New ListItem()
            item.Value = "3"
            DirectCast(item, IAttributeAccessor).SetAttribute("onclick", "isUser(this)")
            item.Text = "指定用户组" & ChrW(160) & ChrW(160)
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlPurViewItems(ByVal items As ListItemCollection)
            Dim inheritItem As ListItem = __BuildControlPurViewInheritItem()
            items.Add(inheritItem)
            Dim openItem As ListItem = __BuildControlPurViewOpenItem()
            items.Add(openItem)
            Dim loginItem As ListItem = __BuildControlPurViewLoginItem()
            items.Add(loginItem)
            Dim groupItem As ListItem = __BuildControlPurViewGroupItem()
            items.Add(groupItem)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrdpurView() As RadioButtonList
            Dim ctrl As New RadioButtonList()
            rdpurView = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "rdpurView"
            ctrl.RepeatLayout = RepeatLayout.Flow
            ' Four items in four columns put all permission options on one row.
            ctrl.RepeatColumns = 4
            __BuildControlPurViewItems(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDiv9() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Div9 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "Div9"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "msgNone")
            Dim parser As IParserAccessor = ctrl
            ' A static explanation of the three explicit permission options, shown under the radio
            ' list.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                开放浏览表示允许任何访问网站的游客浏览。 登陆浏览表示需要登陆后才能浏览。 指定用户组表示需要符合管理员设置的用户组才可浏览。" & vbCrLf & "                            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkLstUser() As CheckBoxList
            Dim ctrl As New CheckBoxList()
            chkLstUser = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkLstUser"
            ctrl.RepeatLayout = RepeatLayout.Flow
            ctrl.RepeatColumns = 4
            ' Each role checkbox shows RoleName and posts RoleId. Items appear only through data
            ' binding, because none are added here.
            ctrl.DataTextField = "RoleName"
            ctrl.DataValueField = "RoleId"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlradMinScore() As RadioButton
            Dim ctrl As New RadioButton()
            radMinScore = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radMinScore"
            ' radMinScore, radOnce and radRepeat share GroupName "charge", so checking one clears
            ' the others. radMinScore starts checked, so the minimum-score mode is the default.
            ctrl.GroupName = "charge"
            ctrl.Checked = True
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("onclick", "nopaytr()")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldrpScoreMin() As DropDownList
            Dim ctrl As New DropDownList()
            drpScoreMin = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpScoreMin"
            ' The score-type list starts empty here. Its tooltip asks for the score type used as
            ' the minimum threshold.
            ctrl.ToolTip = "请选择浏览文章积分下限积分类型。"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtMinScore() As TextBox
            ' A plain System.Web TextBox, not the Tordevik one used for the other inputs. The
            ' minimum-score, hours, times and spend-score boxes are all this plain type.
            Dim ctrl As New TextBox()
            txtMinScore = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtMinScore"
            ctrl.Width = New Unit(30.0, UnitType.Pixel)
            ctrl.Text = "0"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlradOnce() As RadioButton
            Dim ctrl As New RadioButton()
            radOnce = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radOnce"
            ctrl.GroupName = "charge"
            ' Clicking radOnce calls noRepeat() and clicking radRepeat calls yesRepeat(). Both
            ' functions are defined in the page script that __RenderContent2 emits.
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("onclick", "noRepeat()")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlradRepeat() As RadioButton
            Dim ctrl As New RadioButton()
            radRepeat = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radRepeat"
            ctrl.GroupName = "charge"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("onclick", "yesRepeat()")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlradHours() As RadioButton
            Dim ctrl As New RadioButton()
            radHours = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radHours"
            ' GroupName "charge2" is a second, independent group made of radHours, radRead, radAll
            ' and radOnceOk, with radHours checked by default. Its choice does not clear anything
            ' in the "charge" group.
            ctrl.GroupName = "charge2"
            ctrl.Checked = True
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtHours() As TextBox
            Dim ctrl As New TextBox()
            txtHours = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtHours"
            ctrl.Text = "0"
            ctrl.Width = New Unit(30.0, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlradRead() As RadioButton
            Dim ctrl As New RadioButton()
            radRead = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radRead"
            ctrl.GroupName = "charge2"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtTimes() As TextBox
            Dim ctrl As New TextBox()
            txtTimes = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtTimes"
            ctrl.Text = "0"
            ctrl.Width = New Unit(30.0, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlradAll() As RadioButton
            Dim ctrl As New RadioButton()
            radAll = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radAll"
            ctrl.GroupName = "charge2"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlradOnceOk() As RadioButton
            Dim ctrl As New RadioButton()
            radOnceOk = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radOnceOk"
            ctrl.GroupName = "charge2"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHoursCustomValidator() As CustomClientValidator
            Dim validator As New CustomClientValidator()
            ' The validator refers to a browser function by the name "valTxt", so that function
            ' must exist in the script this page emits. The script written around the txtHours,
            ' txtTimes and txtMinScore ClientIDs tests each value with a regular expression and
            ' returns false on a mismatch.
            validator.ClientFunction = "valTxt"
            validator.ErrorMessage = "浏览费率设置有错误，请检查重新填写。"
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlHoursValidators(ByVal validators As ClientValidatorCollection)
            Dim validator As CustomClientValidator = __BuildControlHoursCustomValidator()
            validators.Add(validator)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer17() As ValidatorContainer
            Dim ctrl As New ValidatorContainer()
            ValidatorContainer17 = ctrl
            ' Nullable is not set on this container, unlike the show-order, title, URL and counter
            ' containers.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ValidatorContainer17"
            ctrl.ContainerId = "sumSiteSetting"
            ' The container is tied to txtHours, but its single custom validator reports a fault
            ' anywhere in the rate setup, per its message.
            ctrl.ControlToValidate = "txtHours"
            __BuildControlHoursValidators(ctrl.Validators)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtHoursTip() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            txtHoursTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtHoursTip"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim validatorContainer As ValidatorContainer = __BuildControlValidatorContainer17()
            ' This tip is a div, not a span. It holds ValidatorContainer17 between whitespace
            ' literals and renders after the whole charge2 group.
            parser.AddParsedSubObject(validatorContainer)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldrpSpendScore() As DropDownList
            Dim ctrl As New DropDownList()
            drpSpendScore = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpSpendScore"
            ctrl.ToolTip = "选择收费积分类型。"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSpendScore() As TextBox
            Dim ctrl As New TextBox()
            txtSpendScore = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtSpendScore"
            ctrl.Width = New Unit(30.0, UnitType.Pixel)
            ctrl.Text = "0"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpendScoreNumberValidator() As InputNumberClientValidator
            Dim validator As New InputNumberClientValidator()
            validator.ErrorMessage = "积分应为数字。"
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlSpendScoreValidators(ByVal validators As ClientValidatorCollection)
            Dim validator As InputNumberClientValidator = __BuildControlSpendScoreNumberValidator()
            validators.Add(validator)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer2() As ValidatorContainer
            Dim ctrl As New ValidatorContainer()
            ValidatorContainer2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ValidatorContainer2"
            ctrl.ContainerId = "sumSiteSetting"
            ' The spend-score container also leaves Nullable unset and carries one number
            ' validator.
            ctrl.ControlToValidate = "txtSpendScore"
            __BuildControlSpendScoreValidators(ctrl.Validators)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSpendScoreTip() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            txtSpendScoreTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtSpendScoreTip"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim validatorContainer As ValidatorContainer = __BuildControlValidatorContainer2()
            parser.AddParsedSubObject(validatorContainer)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Tordevik.Control.Button
            Dim ctrl As New Tordevik.Control.Button()
            btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ' Client-side validation is enabled on Save and switched off on Back
            ' (EnableClientValidate False).
            ctrl.EnableClientValidate = True
            ctrl.Text = "提 交"
            ' Click goes to the base class's btnSave_Click. Removing before adding leaves exactly
            ' one subscription of that handler on the button.
            RemoveHandler ctrl.Click, AddressOf MyBase.btnSave_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnSave_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnBack() As Tordevik.Control.Button
            Dim ctrl As New Tordevik.Control.Button()
            btnBack = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnBack"
            ctrl.EnableClientValidate = False
            ctrl.Text = "返 回"
            ' Back follows the same pattern, routing Click once to the base btnBack_Click.
            RemoveHandler ctrl.Click, AddressOf MyBase.btnBack_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnBack_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlsumSiteSetting() As ValidatorSummary
            Dim ctrl As New ValidatorSummary()
            ' Its ID "sumSiteSetting" is the target named in every ValidatorContainer.ContainerId
            ' on this page.
            sumSiteSetting = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "sumSiteSetting"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhiddenFieldSpecialID() As HiddenField
            Dim ctrl As New HiddenField()
            ' The last child added, so it is Controls(60) in the render method.
            hiddenFieldSpecialID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hiddenFieldSpecialID"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal container As Control)
            ' The order of the AddParsedSubObject calls below defines the Controls indexes that
            ' __RenderContent2 reads. For example, litColumn is 0, txtTitle is 6, txtTag is 18,
            ' radMinScore is 42, btnSave is 57 and hiddenFieldSpecialID is 60. Inserting or
            ' removing a control shifts every later index.
            Dim litColumnCtrl As Literal = __BuildControllitColumn()
            Dim parser As IParserAccessor = container
            parser.AddParsedSubObject(litColumnCtrl)
            Dim chkAllowPicCtrl As CheckBox = __BuildControlchkAllowPic()
            parser.AddParsedSubObject(chkAllowPicCtrl)
            Dim txtShowOrderCtrl As Tordevik.Control.TextBox = __BuildControltxtShowOrder()
            parser.AddParsedSubObject(txtShowOrderCtrl)
            Dim txtShowOrderTipCtrl As HtmlGenericControl = __BuildControltxtShowOrderTip()
            parser.AddParsedSubObject(txtShowOrderTipCtrl)
            Dim validatorContainer1Ctrl As ValidatorContainer = __BuildControlValidatorContainer1()
            parser.AddParsedSubObject(validatorContainer1Ctrl)
            Dim relationSpecialCtrl As HiddenField = __BuildControlHiddenFieldRelationSpecial()
            parser.AddParsedSubObject(relationSpecialCtrl)
            Dim txtTitleCtrl As Tordevik.Control.TextBox = __BuildControltxtTitle()
            parser.AddParsedSubObject(txtTitleCtrl)
            Dim txtTitleTipCtrl As HtmlGenericControl = __BuildControltxtTitleTip()
            parser.AddParsedSubObject(txtTitleTipCtrl)
            Dim validatorContainer19Ctrl As ValidatorContainer = __BuildControlValidatorContainer19()
            parser.AddParsedSubObject(validatorContainer19Ctrl)
            Dim txtSubRTitleCtrl As Tordevik.Control.TextBox = __BuildControltxtSubRTitle()
            parser.AddParsedSubObject(txtSubRTitleCtrl)
            Dim txtOpenUrlCtrl As Tordevik.Control.TextBox = __BuildControltxtOpenUrl()
            parser.AddParsedSubObject(txtOpenUrlCtrl)
            Dim txtOpenUrlTipCtrl As HtmlGenericControl = __BuildControltxtOpenUrlTip()
            parser.AddParsedSubObject(txtOpenUrlTipCtrl)
            Dim validatorContainer8Ctrl As ValidatorContainer = __BuildControlValidatorContainer8()
            parser.AddParsedSubObject(validatorContainer8Ctrl)
            Dim txtImgUrlCtrl As Tordevik.Control.TextBox = __BuildControltxtImgUrl()
            parser.AddParsedSubObject(txtImgUrlCtrl)
            Dim fileUploadImageCtrl As FileUpload = __BuildControlFileUploadImage()
            parser.AddParsedSubObject(fileUploadImageCtrl)
            Dim autoThumbnailsCtrl As CheckBox = __BuildControlCheckBoxAutoReleaseThumbnails()
            parser.AddParsedSubObject(autoThumbnailsCtrl)
            Dim txtThumbnailsCtrl As Tordevik.Control.TextBox = __BuildControltxtThumbnails()
            parser.AddParsedSubObject(txtThumbnailsCtrl)
            Dim fileUploadThumbnailsCtrl As FileUpload = __BuildControlFileUploadThumbnails()
            parser.AddParsedSubObject(fileUploadThumbnailsCtrl)
            Dim txtTagCtrl As Tordevik.Control.TextBox = __BuildControltxtTag()
            parser.AddParsedSubObject(txtTagCtrl)
            Dim chkRemeberTagCtrl As CheckBox = __BuildControlchkRemeberTag()
            parser.AddParsedSubObject(chkRemeberTagCtrl)
            Dim txtTagTipCtrl As HtmlGenericControl = __BuildControltxtTagTip()
            parser.AddParsedSubObject(txtTagTipCtrl)
            Dim txtAuthorCtrl As Tordevik.Control.TextBox = __BuildControltxtAuthor()
            parser.AddParsedSubObject(txtAuthorCtrl)
            Dim chkRemeberAuthorCtrl As CheckBox = __BuildControlchkRemeberAuthor()
            parser.AddParsedSubObject(chkRemeberAuthorCtrl)
            Dim txtSourceCtrl As Tordevik.Control.TextBox = __BuildControltxtSource()
            parser.AddParsedSubObject(txtSourceCtrl)
            Dim chkRemeberSourceCtrl As CheckBox = __BuildControlchkRemeberSource()
            parser.AddParsedSubObject(chkRemeberSourceCtrl)
            Dim chkProListCtrl As CheckBoxList = __BuildControlchkProList()
            parser.AddParsedSubObject(chkProListCtrl)
            Dim txtMetaKeyCtrl As Tordevik.Control.TextBox = __BuildControltxtMetaKey()
            parser.AddParsedSubObject(txtMetaKeyCtrl)
            Dim txtMetaDisCtrl As Tordevik.Control.TextBox = __BuildControltxtMetaDis()
            parser.AddParsedSubObject(txtMetaDisCtrl)
            Dim radStateCtrl As RadioButtonList = __BuildControlRadState()
            parser.AddParsedSubObject(radStateCtrl)
            Dim allowCommentCtrl As RadioButtonList = __BuildControlradLstAllowComment()
            parser.AddParsedSubObject(allowCommentCtrl)
            Dim commentAuditCtrl As RadioButtonList = __BuildControlRadioButtonListCommentRequireAudit()
            parser.AddParsedSubObject(commentAuditCtrl)
            Dim txtAllCountCtrl As Tordevik.Control.TextBox = __BuildControltxtAllCount()
            parser.AddParsedSubObject(txtAllCountCtrl)
            Dim txtAllCountTipCtrl As HtmlGenericControl = __BuildControltxtAllCountTip()
            parser.AddParsedSubObject(txtAllCountTipCtrl)
            Dim txtDayCountCtrl As Tordevik.Control.TextBox = __BuildControltxtDayCount()
            parser.AddParsedSubObject(txtDayCountCtrl)
            Dim txtDayCountTipCtrl As HtmlGenericControl = __BuildControltxtDayCountTip()
            parser.AddParsedSubObject(txtDayCountTipCtrl)
            Dim txtWeekCountCtrl As Tordevik.Control.TextBox = __BuildControltxtWeekCount()
            parser.AddParsedSubObject(txtWeekCountCtrl)
            Dim txtWeekCountTipCtrl As HtmlGenericControl = __BuildControltxtWeekCountTip()
            parser.AddParsedSubObject(txtWeekCountTipCtrl)
            Dim txtMonthCountCtrl As Tordevik.Control.TextBox = __BuildControltxtMonthCount()
            parser.AddParsedSubObject(txtMonthCountCtrl)
            Dim txtMonthCountTipCtrl As HtmlGenericControl = __BuildControltxtMonthCountTip()
            parser.AddParsedSubObject(txtMonthCountTipCtrl)
            Dim rdpurViewCtrl As RadioButtonList = __BuildControlrdpurView()
            parser.AddParsedSubObject(rdpurViewCtrl)
            Dim div9Ctrl As HtmlGenericControl = __BuildControlDiv9()
            parser.AddParsedSubObject(div9Ctrl)
            Dim chkLstUserCtrl As CheckBoxList = __BuildControlchkLstUser()
            parser.AddParsedSubObject(chkLstUserCtrl)
            Dim radMinScoreCtrl As RadioButton = __BuildControlradMinScore()
            parser.AddParsedSubObject(radMinScoreCtrl)
            Dim drpScoreMinCtrl As DropDownList = __BuildControldrpScoreMin()
            parser.AddParsedSubObject(drpScoreMinCtrl)
            Dim txtMinScoreCtrl As TextBox = __BuildControltxtMinScore()
            parser.AddParsedSubObject(txtMinScoreCtrl)
            Dim radOnceCtrl As RadioButton = __BuildControlradOnce()
            parser.AddParsedSubObject(radOnceCtrl)
            Dim radRepeatCtrl As RadioButton = __BuildControlradRepeat()
            parser.AddParsedSubObject(radRepeatCtrl)
            Dim radHoursCtrl As RadioButton = __BuildControlradHours()
            parser.AddParsedSubObject(radHoursCtrl)
            Dim txtHoursCtrl As TextBox = __BuildControltxtHours()
            parser.AddParsedSubObject(txtHoursCtrl)
            Dim radReadCtrl As RadioButton = __BuildControlradRead()
            parser.AddParsedSubObject(radReadCtrl)
            Dim txtTimesCtrl As TextBox = __BuildControltxtTimes()
            parser.AddParsedSubObject(txtTimesCtrl)
            Dim radAllCtrl As RadioButton = __BuildControlradAll()
            parser.AddParsedSubObject(radAllCtrl)
            Dim radOnceOkCtrl As RadioButton = __BuildControlradOnceOk()
            parser.AddParsedSubObject(radOnceOkCtrl)
            Dim txtHoursTipCtrl As HtmlGenericControl = __BuildControltxtHoursTip()
            parser.AddParsedSubObject(txtHoursTipCtrl)
            Dim drpSpendScoreCtrl As DropDownList = __BuildControldrpSpendScore()
            parser.AddParsedSubObject(drpSpendScoreCtrl)
            Dim txtSpendScoreCtrl As TextBox = __BuildControltxtSpendScore()
            parser.AddParsedSubObject(txtSpendScoreCtrl)
            Dim txtSpendScoreTipCtrl As HtmlGenericControl = __BuildControltxtSpendScoreTip()
            parser.AddParsedSubObject(txtSpendScoreTipCtrl)
            Dim btnSaveCtrl As Tordevik.Control.Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(btnSaveCtrl)
            Dim btnBackCtrl As Tordevik.Control.Button = __BuildControlbtnBack()
            parser.AddParsedSubObject(btnBackCtrl)
            Dim sumSiteSettingCtrl As ValidatorSummary = __BuildControlsumSiteSetting()
            parser.AddParsedSubObject(sumSiteSettingCtrl)
            Dim hiddenFieldSpecialIDCtrl As HiddenField = __BuildControlhiddenFieldSpecialID()
            parser.AddParsedSubObject(hiddenFieldSpecialIDCtrl)
            ' SetRenderMethodDelegate replaces the container's default rendering of its children
            ' with __RenderContent2. From here on, the children appear only where that method
            ' explicitly calls RenderControl.
            container.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent2))
        End Sub

        ''' <summary>
        ''' Writes the whole content area in one fixed sequence. It alternates resource slices,
        ''' inline HTML or script strings, control ClientIDs spliced into script, and child controls
        ''' picked from parameterContainer by index. It relies on the child order set in
        ''' __BuildControlContent2 and on the resource pointer set in FrameworkInitialize.
        ''' </summary>
        Private Sub __RenderContent2(ByVal writer As HtmlTextWriter, ByVal parameterContainer As Control)
            ' Each resource slice starts where the previous one ended. For example,
            ' 76572+604=77176, the next offset, and 77176+296=77472 after it. This chain continues
            ' through every call down to 94279+334.
            MyBase.WriteUTF8ResourceString(writer, 76572, 604, True)
            ' The ClientID is written between the script text, $get(" before and ").value =
            ' objs.title after, so the script finds the box even when the ID is prefixed inside
            ' the master page's naming containers.
            writer.Write(txtSource.ClientID)
            writer.Write(""").value = objs.title;" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function getValueAuthor(objs) {" & vbCrLf & "            $get(""")
            writer.Write(txtAuthor.ClientID)
            ' isUser, shown in part here, tests objs.value == "3" and then clears display on
            ' trUser and trScore. That matches the "3" value of the user-group item in rdpurView.
            writer.Write(""").value = objs.title;" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function isUser(objs) {" & vbCrLf & "            if (objs.value == ""3"") {" & vbCrLf & "                $get(""trUser"").style.display = """";" & vbCrLf & "                $get(""trScore"").style.display = """";" & vbCrLf & "                if ($get(""")
            writer.Write(radMinScore.ClientID)
            MyBase.WriteUTF8ResourceString(writer, 77176, 296, True)
            writer.Write(radMinScore.ClientID)
            MyBase.WriteUTF8ResourceString(writer, 77472, 277, True)
            writer.Write(radMinScore.ClientID)
            MyBase.WriteUTF8ResourceString(writer, 77749, 1027, False)
            writer.Write(txtTag.ClientID)
            ' Tag append logic, worked through: if txtTag holds "music" and the selection is
            ' "mp3", the non-empty branch gives "music,mp3". If the box was empty, it becomes just
            ' "mp3".
            writer.Write(""").value != """") {" & vbCrLf & "                $get(""")
            writer.Write(txtTag.ClientID)
            writer.Write(""").value += "","" + values;" & vbCrLf & "            }" & vbCrLf & "            else {" & vbCrLf & "                $get(""")
            writer.Write(txtTag.ClientID)
            writer.Write(""").value = values;" & vbCrLf & "            }" & vbCrLf & "        }" & vbCrLf & vbCrLf & vbCrLf & "        function okAuthor(values) {" & vbCrLf & "            $get(""")
            writer.Write(txtAuthor.ClientID)
            writer.Write(""").value = values;" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function okSource(values) {" & vbCrLf & "            $get(""")
            writer.Write(txtSource.ClientID)
            MyBase.WriteUTF8ResourceString(writer, 78776, 842, False)
            ' litColumn (index 0) renders only after the opening script block, so any markup it
            ' contains lands inside the form layout that follows.
            parameterContainer.Controls(0).RenderControl(writer)
            MyBase.WriteUTF8ResourceString(writer, 79618, 304, False)
            parameterContainer.Controls(1).RenderControl(writer)
            ' "显示权重" is written between chkAllowPic (1) and txtShowOrder (2), labelling the weight
            ' box. It is followed by the tip span (3) and ValidatorContainer1 (4).
            writer.Write("&nbsp;&nbsp; 显示权重" & vbCrLf & "                            ")
            parameterContainer.Controls(2).RenderControl(writer)
            writer.Write(vbCrLf & "                            ")
            parameterContainer.Controls(3).RenderControl(writer)
            writer.Write(vbCrLf & "                            ")
            parameterContainer.Controls(4).RenderControl(writer)
            MyBase.WriteUTF8ResourceString(writer, 79922, 705, True)
            ' When Operation_AddToSpecial is True nothing is written here. Otherwise the literal
            ' "none" is emitted into the surrounding markup at this point.
            writer.Write(If(Operation_AddToSpecial, "", "none"))
            MyBase.WriteUTF8ResourceString(writer, 80627, 432, False)
            parameterContainer.Controls(5).RenderControl(writer)
            MyBase.WriteUTF8ResourceString(writer, 81059, 1179, False)
            ' The hidden field's ClientID is spliced into script text, so script can reach the
            ' field by its rendered ID.
            writer.Write(HiddenFieldRelationSpecial.ClientID)
            MyBase.WriteUTF8ResourceString(writer, 82238, 390, False)
            parameterContainer.Controls(6).RenderControl(writer)
            writer.Write(vbCrLf & "                            ")
            parameterContainer.Controls(7).RenderControl(writer)
            writer.Write(vbCrLf & "                            ")
            parameterContainer.Controls(8).RenderControl(writer)
            MyBase.WriteUTF8ResourceString(writer, 82628, 283, False)
            parameterContainer.Controls(9).RenderControl(writer)
            MyBase.WriteUTF8ResourceString(writer, 82911, 316, False)
            parameterContainer.Controls(10).RenderControl(writer)
            writer.Write(vbCrLf & "                            ")
            parameterContainer.Controls(11).RenderControl(writer)
            writer.Write(vbCrLf & "                            ")
            parameterContainer.Controls(12).RenderControl(writer)
            MyBase.WriteUTF8ResourceString(writer, 83227, 591, False)
            parameterContainer.Controls(13).RenderControl(writer)
            ' The select-image icon calls showSelectFileDialog with txtImgUrl's ClientID and okImg
            ' as the callback. The thumbnail icon further down does the same with txtThumbnails
            ' and okThumbnails.
            writer.Write(vbCrLf & "                                <img id=""txtImgUrlSelect"" alt=""选择图片。"" src=""../images/s.gif""" & vbCrLf & "                                    class=""readBtn"" onclick=""showSelectFileDialog('")
            writer.Write(txtImgUrl.ClientID)
            writer.Write("',okImg)"" />" & vbCrLf & "                            </span><span id=""spanImageUrlUpload"">" & vbCrLf & "                                ")
            parameterContainer.Controls(14).RenderControl(writer)
            writer.Write(vbCrLf & "                            </span>" & vbCrLf & "                            ")
            parameterContainer.Controls(15).RenderControl(writer)
            MyBase.WriteUTF8ResourceString(writer, 83818, 949, False)
            ' The emitted jQuery builds selectors such as $("#" + chkAllowPic's
            ' ClientID).attr("checked"), then checks CheckBoxAutoReleaseThumbnails the same way
            ' inside that branch.
            writer.Write(chkAllowPic.ClientID)
            writer.Write(""").attr(""checked"")) {" & vbCrLf & "                                        if ($(""#")
            writer.Write(CheckBoxAutoReleaseThumbnails.ClientID)
            MyBase.WriteUTF8ResourceString(writer, 84767, 678, True)
            writer.Write(CheckBoxAutoReleaseThumbnails.ClientID)
            MyBase.WriteUTF8ResourceString(writer, 85445, 761, False)
            parameterContainer.Controls(16).RenderControl(writer)
            writer.Write(vbCrLf & "                                <img id=""txtThumbnailsSelect"" alt=""请选择图片。"" src=""../images/s.gif""" & vbCrLf & "                                    class=""readBtn"" onclick=""showSelectFileDialog('")
            writer.Write(txtThumbnails.ClientID)
            writer.Write("',okThumbnails)"" />" & vbCrLf & "                            </span><span id=""spanThumbnailsUpload"">" & vbCrLf & "                                ")
            parameterContainer.Controls(17).RenderControl(writer)
            MyBase.WriteUTF8ResourceString(writer, 86206, 1674, False)
            parameterContainer.Controls(18).RenderControl(writer)
            writer.Write(vbCrLf & "                            <img alt=""请选择关键字。"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectTag()"" />" & vbCrLf & "                            &nbsp;&nbsp;" & vbCrLf & "                            ")
            parameterContainer.Controls(19).RenderControl(writer)
            ' The "记忆" label belongs to chkRemeberTag (19). The tag tip div (20) follows it.
            writer.Write("记忆" & vbCrLf & "                            ")
            parameterContainer.Controls(20).RenderControl(writer)
            MyBase.WriteUTF8ResourceString(writer, 87880, 280, False)
            parameterContainer.Controls(21).RenderControl(writer)
            MyBase.WriteUTF8ResourceString(writer, 88160, 673, False)
            parameterContainer.Controls(22).RenderControl(writer)
            ' "来源:" labels the source box, index 23, which comes right after the author's remember
            ' checkbox at index 22.
            writer.Write(vbCrLf & "                            &nbsp;&nbsp;来源:")
            parameterContainer.Controls(23).RenderControl(writer)
            MyBase.WriteUTF8ResourceString(writer, 88833, 661, False)
            parameterContainer.Controls(24).RenderControl(writer)
            MyBase.WriteUTF8ResourceString(writer, 89494, 280, False)
            parameterContainer.Controls(25).RenderControl(writer)
            MyBase.WriteUTF8ResourceString(writer, 89774, 287, False)
            parameterContainer.Controls(26).RenderControl(writer)
            MyBase.WriteUTF8ResourceString(writer, 90061, 284, False)
            parameterContainer.Controls(27).RenderControl(writer)
            MyBase.WriteUTF8ResourceString(writer, 90345, 286, False)
            parameterContainer.Controls(28).RenderControl(writer)
            MyBase.WriteUTF8ResourceString(writer, 90631, 502, False)
            parameterContainer.Controls(29).RenderControl(writer)
            MyBase.WriteUTF8ResourceString(writer, 91133, 291, False)
            parameterContainer.Controls(30).RenderControl(writer)
            MyBase.WriteUTF8ResourceString(writer, 91424, 286, False)
            parameterContainer.Controls(31).RenderControl(writer)
            writer.Write(vbCrLf & "                            ")
            parameterContainer.Controls(32).RenderControl(writer)
            MyBase.WriteUTF8ResourceString(writer, 91710, 286, False)
            parameterContainer.Controls(33).RenderControl(writer)
            writer.Write(vbCrLf & "                            ")
            parameterContainer.Controls(34).RenderControl(writer)
            MyBase.WriteUTF8ResourceString(writer, 91996, 286, False)
            parameterContainer.Controls(35).RenderControl(writer)
            writer.Write(vbCrLf & "                            ")
            parameterContainer.Controls(36).RenderControl(writer)
            MyBase.WriteUTF8ResourceString(writer, 92282, 286, False)
            parameterContainer.Controls(37).RenderControl(writer)
            writer.Write(vbCrLf & "                            ")
            parameterContainer.Controls(38).RenderControl(writer)
            MyBase.WriteUTF8ResourceString(writer, 92568, 472, False)
            parameterContainer.Controls(39).RenderControl(writer)
            writer.Write(vbCrLf & "                            ")
            parameterContainer.Controls(40).RenderControl(writer)
            MyBase.WriteUTF8ResourceString(writer, 93040, 318, False)
            parameterContainer.Controls(41).RenderControl(writer)
            MyBase.WriteUTF8ResourceString(writer, 93358, 328, False)
            parameterContainer.Controls(42).RenderControl(writer)
            ' Assembles a sentence around three controls: radMinScore (42), the label, drpScoreMin
            ' (43), "的积分，", txtMinScore (44), then "单位才能阅读".
            writer.Write("需要达到积分类型为" & vbCrLf & "                            ")
            parameterContainer.Controls(43).RenderControl(writer)
            writer.Write(vbCrLf & "                            的积分，" & vbCrLf & "                            ")
            parameterContainer.Controls(44).RenderControl(writer)
            writer.Write(vbCrLf & "                            单位才能阅读" & vbCrLf & "                            <br />" & vbCrLf & "                            ")
            parameterContainer.Controls(45).RenderControl(writer)
            writer.Write("一次性收费<br />" & vbCrLf & "                            ")
            parameterContainer.Controls(46).RenderControl(writer)
            ' The payForType div is written with display:none. It holds the charge2 group (47–52),
            ' so that group starts hidden whatever radio is selected.
            writer.Write("重复收费" & vbCrLf & "                            <br />" & vbCrLf & "                            <div id=""payForType"" style=""display: none; padding-left: 10px;"">" & vbCrLf & "                                ")
            parameterContainer.Controls(47).RenderControl(writer)
            writer.Write("间隔上一次收费后，每")
            parameterContainer.Controls(48).RenderControl(writer)
            writer.Write("小时收费一次<br />" & vbCrLf & "                                ")
            parameterContainer.Controls(49).RenderControl(writer)
            writer.Write("会员阅读同一文章，每")
            parameterContainer.Controls(50).RenderControl(writer)
            writer.Write("次收费一次<br />" & vbCrLf & "                                ")
            parameterContainer.Controls(51).RenderControl(writer)
            writer.Write("上述两者同时满足收费一次<br />" & vbCrLf & "                                ")
            parameterContainer.Controls(52).RenderControl(writer)
            MyBase.WriteUTF8ResourceString(writer, 93686, 331, False)
            writer.Write(txtHours.ClientID)
            ' Each of txtHours, txtTimes and txtMinScore is checked against the same reg pattern,
            ' and the enclosing function returns false on the first value that does not match.
            writer.Write(""").value)) {" & vbCrLf & "                                        return false;" & vbCrLf & "                                    }" & vbCrLf & "                                    if (!reg.test($get(""")
            writer.Write(txtTimes.ClientID)
            writer.Write(""").value)) {" & vbCrLf & "                                        return false;" & vbCrLf & "                                    }" & vbCrLf & "                                    if (!reg.test($get(""")
            writer.Write(txtMinScore.ClientID)
            MyBase.WriteUTF8ResourceString(writer, 94017, 262, True)
            parameterContainer.Controls(53).RenderControl(writer)
            MyBase.WriteUTF8ResourceString(writer, 94279, 334, False)
            parameterContainer.Controls(54).RenderControl(writer)
            writer.Write(vbCrLf & "                            的积分，")
            parameterContainer.Controls(55).RenderControl(writer)
            writer.Write(vbCrLf & "                            单位")
            parameterContainer.Controls(56).RenderControl(writer)
            ' Closes the table and the three enclosing divs, then opens the submitWrap div that
            ' holds btnSave (57) and btnBack (58).
            writer.Write(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    <div class=""submitWrap"">" & vbCrLf & "        ")
            parameterContainer.Controls(57).RenderControl(writer)
            writer.Write(vbCrLf & "        ")
            parameterContainer.Controls(58).RenderControl(writer)
            writer.Write(vbCrLf & "    </div>" & vbCrLf & "    ")
            ' The validator summary (59) and the special-ID hidden field (60) render after the
            ' button row.
            parameterContainer.Controls(59).RenderControl(writer)
            writer.Write(vbCrLf & "    ")
            parameterContainer.Controls(60).RenderControl(writer)
            ' $(function(){...}) runs once the document is ready. It applies changePictureState to
            ' chkAllowPic so the picture-related fields start consistent with the checkbox, which
            ' the onclick alone would only do after a click.
            writer.Write(vbCrLf & vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "        $(function() {" & vbCrLf & "            changePictureState($get(""")
            writer.Write(chkAllowPic.ClientID)
            writer.Write("""));" & vbCrLf & "        });" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal page As admin_news_addtitlenews_aspx)
            ' The path is relative to ~/admin/News/, so it resolves to ~/admin/form.master, one of
            ' the listed dependencies.
            page.MasterPageFile = "../form.master"
            page.Title = "无标题页"
            ' The culture is initialized before any content template is registered or built.
            Me.InitializeCulture()
            ' The keys "navigator" and "content" must match the IDs of ContentPlaceHolder controls
            ' in the master page. Content1 fills the breadcrumb, and Content2 fills the form
            ' together with its custom renderer.
            MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = page
            ' The page itself gets only two newline literals. All visible markup comes through the
            ' master page and the two content templates.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Order matters. The base initialization runs first, then the resource pointer is set
            ' so later WriteUTF8ResourceString calls read from _stringResource, then the control
            ' tree is built, and finally the shared file dependencies are attached to this
            ' instance.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(_stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(_fileDependencies)
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns the same constant for every instance of this page type.
            Return -654304138
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Passes the request straight to the base page's processing, which drives the whole
            ' page lifecycle.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
