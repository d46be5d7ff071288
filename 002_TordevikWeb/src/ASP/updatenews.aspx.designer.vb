Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
    Public Class admin_news_updatenews_aspx
        Inherits Global.Tordevik.Web.Manage.News.updatenews
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            MyBase.AppRelativeVirtualPath = "~/admin/News/updatenews.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/News/updatenews.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        '''<summary>
        '''Profile 属性。
        '''</summary>
        '''<remarks>
        '''自动生成。
        '''</remarks>
        Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
            End Get
        End Property

        '''<summary>
        '''ApplicationInstance 属性。
        '''</summary>
        '''<remarks>
        '''自动生成。
        '''</remarks>
        Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhyperLinkNewsList() As System.Web.UI.WebControls.HyperLink
            Dim ctrl As New System.Web.UI.WebControls.HyperLink()
            hyperLinkNewsList = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "hyperLinkNewsList"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("文章管理"))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt;"))
            Dim newsListLink As System.Web.UI.WebControls.HyperLink = __BuildControlhyperLinkNewsList()
            parser.AddParsedSubObject(newsListLink)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    &gt; 修改文章" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllitColumn() As System.Web.UI.WebControls.Literal
            Dim ctrl As New System.Web.UI.WebControls.Literal()
            litColumn = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "litColumn"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Value = "0"
            CType(item, System.Web.UI.IAttributeAccessor).SetAttribute("OnClick", "changeNewsContent(this)")
            item.Text = "标题文章" & ChrW(160)
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Value = "1"
            CType(item, System.Web.UI.IAttributeAccessor).SetAttribute("OnClick", "changeNewsContent(this)")
            item.Text = "普通文章" & ChrW(160)
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim titleItem As System.Web.UI.WebControls.ListItem = __BuildControl__control3()
            __ctrl.Add(titleItem)
            Dim normalItem As System.Web.UI.WebControls.ListItem = __BuildControl__control4()
            __ctrl.Add(normalItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlradNewsType() As System.Web.UI.WebControls.RadioButtonList
            Dim ctrl As New System.Web.UI.WebControls.RadioButtonList()
            radNewsType = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radNewsType"
            ctrl.RepeatColumns = 3
            ctrl.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
            __BuildControl__control2(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkAllowPic() As System.Web.UI.WebControls.CheckBox
            Dim ctrl As New System.Web.UI.WebControls.CheckBox()
            chkAllowPic = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkAllowPic"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onclick", "changePictureState(this)")
            ctrl.Text = "图片文章"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtShowOrder() As Global.Tordevik.Control.TextBox
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            txtShowOrder = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtShowOrder"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("Style", "text-align: right;")
            ctrl.Text = "0"
            ctrl.Width = New System.Web.UI.WebControls.Unit(25.0, System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.ToolTip = ""
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtShowOrderTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            txtShowOrderTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtShowOrderTip"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As Global.Tordevik.Control.Validator.InputNumberClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputNumberClientValidator()
            validator.ErrorMessage = "权重应为数字。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control5(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control6()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer1() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim ctrl As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Nullable = False
            ctrl.ID = "ValidatorContainer1"
            ctrl.Description = "按权重排序时，权重越大越靠前。"
            ctrl.ControlToValidate = "txtShowOrder"
            ctrl.ContainerId = "sumSiteSetting"
            __BuildControl__control5(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlHiddenFieldRelationSpecial() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            HiddenFieldRelationSpecial = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "HiddenFieldRelationSpecial"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTitle() As Global.Tordevik.Control.TextBox
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            txtTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtTitle"
            ctrl.MaxLength = 100
            ctrl.Width = New System.Web.UI.WebControls.Unit(400.0, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTitleTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            txtTitleTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtTitleTip"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As Global.Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputStringClientValidator()
            validator.ErrorMessage = "文章标题不能为空，长度在1-100个字符。"
            validator.LowerBound = 1
            validator.UpperBound = 100
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control8()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer19() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim ctrl As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer19 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Nullable = False
            ctrl.ID = "ValidatorContainer19"
            ctrl.ControlToValidate = "txtTitle"
            ctrl.ContainerId = "sumSiteSetting"
            __BuildControl__control7(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSubRTitle() As Global.Tordevik.Control.TextBox
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            txtSubRTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtSubRTitle"
            ctrl.MaxLength = 100
            ctrl.Width = New System.Web.UI.WebControls.Unit(400.0, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtOpenUrl() As Global.Tordevik.Control.TextBox
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            txtOpenUrl = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtOpenUrl"
            ctrl.Width = New System.Web.UI.WebControls.Unit(400.0, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtImgUrl() As Global.Tordevik.Control.TextBox
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            txtImgUrl = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtImgUrl"
            ctrl.MaxLength = 500
            ctrl.Text = ""
            ctrl.Width = New System.Web.UI.WebControls.Unit(400.0, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlFileUploadImage() As System.Web.UI.WebControls.FileUpload
            Dim ctrl As New System.Web.UI.WebControls.FileUpload()
            FileUploadImage = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "FileUploadImage"
            ctrl.Width = New System.Web.UI.WebControls.Unit(400.0, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCheckBoxAutoReleaseThumbnails() As System.Web.UI.WebControls.CheckBox
            Dim ctrl As New System.Web.UI.WebControls.CheckBox()
            CheckBoxAutoReleaseThumbnails = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "CheckBoxAutoReleaseThumbnails"
            ctrl.Text = "自动生成缩略图"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtThumbnails() As Global.Tordevik.Control.TextBox
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            txtThumbnails = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtThumbnails"
            ctrl.MaxLength = 500
            ctrl.Text = ""
            ctrl.Width = New System.Web.UI.WebControls.Unit(400.0, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlFileUploadThumbnails() As System.Web.UI.WebControls.FileUpload
            Dim ctrl As New System.Web.UI.WebControls.FileUpload()
            FileUploadThumbnails = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "FileUploadThumbnails"
            ctrl.Width = New System.Web.UI.WebControls.Unit(400.0, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTag() As Global.Tordevik.Control.TextBox
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            txtTag = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtTag"
            ctrl.Text = ""
            ctrl.MaxLength = 100
            ctrl.Width = New System.Web.UI.WebControls.Unit(400.0, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkRemeberTag() As System.Web.UI.WebControls.CheckBox
            Dim ctrl As New System.Web.UI.WebControls.CheckBox()
            chkRemeberTag = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkRemeberTag"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTagTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            txtTagTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtTagTip"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "msgNone")
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                请填写关键字。例如：""音乐,mp3,下载""，请使用英文半角逗号分隔各关键字，可以为空。" & vbCrLf & "                            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Selected = True
            CType(item, System.Web.UI.IAttributeAccessor).SetAttribute("OnClick", "isAutoSet(this)")
            item.Value = "0"
            item.Text = "自动获取" & ChrW(160)
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            CType(item, System.Web.UI.IAttributeAccessor).SetAttribute("OnClick", "isAutoSet(this)")
            item.Value = "1"
            item.Text = "手动填写" & ChrW(160)
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim autoItem As System.Web.UI.WebControls.ListItem = __BuildControl__control10()
            __ctrl.Add(autoItem)
            Dim manualItem As System.Web.UI.WebControls.ListItem = __BuildControl__control11()
            __ctrl.Add(manualItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlradSetIntro() As System.Web.UI.WebControls.RadioButtonList
            Dim ctrl As New System.Web.UI.WebControls.RadioButtonList()
            radSetIntro = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radSetIntro"
            ctrl.RepeatColumns = 2
            ctrl.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
            __BuildControl__control9(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDiv4() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            Div4 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "Div4"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "msgNormal")
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("请选择导读设置方式。自动获取将自动截取纯文本内容前两百字。 "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtintro() As Global.Tordevik.Control.TextBox
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            txtintro = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtintro"
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
            ctrl.Width = New System.Web.UI.WebControls.Unit(97.0, System.Web.UI.WebControls.UnitType.Percentage)
            ctrl.Height = New System.Web.UI.WebControls.Unit(45.0, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlFCKContent() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            FCKContent = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "FCKContent"
            ctrl.CssClass = "ckeditor"
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
            ctrl.Height = New System.Web.UI.WebControls.Unit(500.0, System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.Width = New System.Web.UI.WebControls.Unit(100.0, System.Web.UI.WebControls.UnitType.Percentage)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtAuthor() As Global.Tordevik.Control.TextBox
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            txtAuthor = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtAuthor"
            ctrl.Text = ""
            ctrl.MaxLength = 50
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkRemeberAuthor() As System.Web.UI.WebControls.CheckBox
            Dim ctrl As New System.Web.UI.WebControls.CheckBox()
            chkRemeberAuthor = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkRemeberAuthor"
            ctrl.Text = "记忆"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSource() As Global.Tordevik.Control.TextBox
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            txtSource = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtSource"
            ctrl.Text = ""
            ctrl.MaxLength = 30
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkRemeberSource() As System.Web.UI.WebControls.CheckBox
            Dim ctrl As New System.Web.UI.WebControls.CheckBox()
            chkRemeberSource = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkRemeberSource"
            ctrl.Text = "记忆"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkProList() As System.Web.UI.WebControls.CheckBoxList
            Dim ctrl As New System.Web.UI.WebControls.CheckBoxList()
            chkProList = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkProList"
            ctrl.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
            ctrl.RepeatDirection = System.Web.UI.WebControls.RepeatDirection.Horizontal
            ctrl.DataTextField = "PropertyName"
            ctrl.DataValueField = "PropertyName"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtMetaKey() As Global.Tordevik.Control.TextBox
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            txtMetaKey = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtMetaKey"
            ctrl.Text = ""
            ctrl.Width = New System.Web.UI.WebControls.Unit(97.0, System.Web.UI.WebControls.UnitType.Percentage)
            ctrl.MaxLength = 120
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtMetaDis() As Global.Tordevik.Control.TextBox
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            txtMetaDis = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtMetaDis"
            ctrl.Text = ""
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
            ctrl.Height = New System.Web.UI.WebControls.Unit(45.0, System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.Width = New System.Web.UI.WebControls.Unit(97.0, System.Web.UI.WebControls.UnitType.Percentage)
            ctrl.MaxLength = 500
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Value = "1"
            item.Text = "内容草稿" & ChrW(160)
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Value = "2"
            item.Text = "等待审核" & ChrW(160)
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Value = "3"
            item.Selected = True
            item.Text = "审核通过" & ChrW(160)
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim draftItem As System.Web.UI.WebControls.ListItem = __BuildControl__control13()
            __ctrl.Add(draftItem)
            Dim pendingItem As System.Web.UI.WebControls.ListItem = __BuildControl__control14()
            __ctrl.Add(pendingItem)
            Dim approvedItem As System.Web.UI.WebControls.ListItem = __BuildControl__control15()
            __ctrl.Add(approvedItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadState() As System.Web.UI.WebControls.RadioButtonList
            Dim ctrl As New System.Web.UI.WebControls.RadioButtonList()
            RadState = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadState"
            ctrl.RepeatColumns = 3
            ctrl.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
            __BuildControl__control12(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Value = "1"
            item.Selected = True
            item.Text = "是"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Value = "0"
            item.Text = "否"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control16(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim yesItem As System.Web.UI.WebControls.ListItem = __BuildControl__control17()
            __ctrl.Add(yesItem)
            Dim noItem As System.Web.UI.WebControls.ListItem = __BuildControl__control18()
            __ctrl.Add(noItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlradLstAllowComment() As System.Web.UI.WebControls.RadioButtonList
            Dim ctrl As New System.Web.UI.WebControls.RadioButtonList()
            radLstAllowComment = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radLstAllowComment"
            ctrl.RepeatColumns = 2
            ctrl.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
            __BuildControl__control16(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Value = "1"
            item.Text = "是"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Value = "0"
            item.Selected = True
            item.Text = "否"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control19(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim yesItem As System.Web.UI.WebControls.ListItem = __BuildControl__control20()
            __ctrl.Add(yesItem)
            Dim noItem As System.Web.UI.WebControls.ListItem = __BuildControl__control21()
            __ctrl.Add(noItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRadioButtonListCommentRequireAudit() As System.Web.UI.WebControls.RadioButtonList
            Dim ctrl As New System.Web.UI.WebControls.RadioButtonList()
            RadioButtonListCommentRequireAudit = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadioButtonListCommentRequireAudit"
            ctrl.RepeatColumns = 2
            ctrl.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
            __BuildControl__control19(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Text = "静态浏览" & ChrW(160) & ChrW(160)
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Selected = True
            item.Text = "动态浏览" & ChrW(160) & ChrW(160)
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control22(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim staticItem As System.Web.UI.WebControls.ListItem = __BuildControl__control23()
            __ctrl.Add(staticItem)
            Dim dynamicItem As System.Web.UI.WebControls.ListItem = __BuildControl__control24()
            __ctrl.Add(dynamicItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlradLstView() As System.Web.UI.WebControls.RadioButtonList
            Dim ctrl As New System.Web.UI.WebControls.RadioButtonList()
            radLstView = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radLstView"
            ctrl.RepeatColumns = 2
            ctrl.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
            __BuildControl__control22(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtDyModel() As Global.Tordevik.Control.TextBox
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            txtDyModel = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtDyModel"
            ctrl.Text = ""
            ctrl.Width = New System.Web.UI.WebControls.Unit(250.0, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSilenceModel() As Global.Tordevik.Control.TextBox
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            txtSilenceModel = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtSilenceModel"
            ctrl.Text = ""
            ctrl.Width = New System.Web.UI.WebControls.Unit(250.0, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtAllCount() As Global.Tordevik.Control.TextBox
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            txtAllCount = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtAllCount"
            ctrl.Text = "0"
            ctrl.Width = New System.Web.UI.WebControls.Unit(100.0, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As Global.Tordevik.Control.Validator.InputNumberClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputNumberClientValidator()
            validator.ErrorMessage = "点击数应为数字。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control25(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control26()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer3() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim ctrl As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer3 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ValidatorContainer3"
            ctrl.ContainerId = "sumSiteSetting"
            ctrl.Nullable = False
            ctrl.ControlToValidate = "txtAllCount"
            __BuildControl__control25(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtAllCountTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            txtAllCountTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtAllCountTip"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))
            Dim container As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer3()
            parser.AddParsedSubObject(container)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtDayCount() As Global.Tordevik.Control.TextBox
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            txtDayCount = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtDayCount"
            ctrl.Text = "0"
            ctrl.Width = New System.Web.UI.WebControls.Unit(100.0, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As Global.Tordevik.Control.Validator.InputNumberClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputNumberClientValidator()
            validator.ErrorMessage = "点击数应为数字。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control27(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control28()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer4() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim ctrl As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer4 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ValidatorContainer4"
            ctrl.ContainerId = "sumSiteSetting"
            ctrl.Nullable = False
            ctrl.ControlToValidate = "txtDayCount"
            __BuildControl__control27(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtDayCountTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            txtDayCountTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtDayCountTip"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))
            Dim container As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer4()
            parser.AddParsedSubObject(container)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtWeekCount() As Global.Tordevik.Control.TextBox
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            txtWeekCount = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtWeekCount"
            ctrl.Text = "0"
            ctrl.Width = New System.Web.UI.WebControls.Unit(100.0, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As Global.Tordevik.Control.Validator.InputNumberClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputNumberClientValidator()
            validator.ErrorMessage = "点击数应为数字。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control29(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control30()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer5() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim ctrl As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer5 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ValidatorContainer5"
            ctrl.ContainerId = "sumSiteSetting"
            ctrl.Nullable = False
            ctrl.ControlToValidate = "txtWeekCount"
            __BuildControl__control29(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtWeekCountTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            txtWeekCountTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtWeekCountTip"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))
            Dim container As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer5()
            parser.AddParsedSubObject(container)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtMonthCount() As Global.Tordevik.Control.TextBox
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            txtMonthCount = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtMonthCount"
            ctrl.Text = "0"
            ctrl.Width = New System.Web.UI.WebControls.Unit(100.0, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As Global.Tordevik.Control.Validator.InputNumberClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputNumberClientValidator()
            validator.ErrorMessage = "点击数应为数字。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control31(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control32()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer6() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim ctrl As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer6 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ValidatorContainer6"
            ctrl.ContainerId = "sumSiteSetting"
            ctrl.Nullable = False
            ctrl.ControlToValidate = "txtMonthCount"
            __BuildControl__control31(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtMonthCountTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            txtMonthCountTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtMonthCountTip"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))
            Dim container As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer6()
            parser.AddParsedSubObject(container)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Value = "0"
            item.Selected = True
            CType(item, System.Web.UI.IAttributeAccessor).SetAttribute("onclick", "isUser(this)")
            item.Text = "继承栏目设置" & ChrW(160) & ChrW(160)
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Value = "1"
            CType(item, System.Web.UI.IAttributeAccessor).SetAttribute("onclick", "isUser(this)")
            item.Text = "开放浏览" & ChrW(160) & ChrW(160)
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Value = "2"
            CType(item, System.Web.UI.IAttributeAccessor).SetAttribute("onclick", "isUser(this)")
            item.Text = "登录浏览" & ChrW(160) & ChrW(160)
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As System.Web.UI.WebControls.ListItem
            Dim item As New System.Web.UI.WebControls.ListItem()
            item.Value = "3"
            CType(item, System.Web.UI.IAttributeAccessor).SetAttribute("onclick", "isUser(this)")
            item.Text = "指定用户组" & ChrW(160) & ChrW(160)
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control33(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim inheritItem As System.Web.UI.WebControls.ListItem = __BuildControl__control34()
            __ctrl.Add(inheritItem)
            Dim openItem As System.Web.UI.WebControls.ListItem = __BuildControl__control35()
            __ctrl.Add(openItem)
            Dim loginItem As System.Web.UI.WebControls.ListItem = __BuildControl__control36()
            __ctrl.Add(loginItem)
            Dim groupItem As System.Web.UI.WebControls.ListItem = __BuildControl__control37()
            __ctrl.Add(groupItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrdpurView() As System.Web.UI.WebControls.RadioButtonList
            Dim ctrl As New System.Web.UI.WebControls.RadioButtonList()
            rdpurView = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "rdpurView"
            ctrl.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
            ctrl.RepeatColumns = 4
            __BuildControl__control33(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDiv9() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            Div9 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "Div9"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "msgNone")
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                开放浏览表示允许任何访问网站的游客浏览。 登陆浏览表示需要登陆后才能浏览。 指定用户组表示需要符合管理员设置的用户组才可浏览。" & vbCrLf & "                            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkLstUser() As System.Web.UI.WebControls.CheckBoxList
            Dim ctrl As New System.Web.UI.WebControls.CheckBoxList()
            chkLstUser = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkLstUser"
            ctrl.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
            ctrl.RepeatColumns = 4
            ctrl.DataTextField = "RoleName"
            ctrl.DataValueField = "RoleId"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlradMinScore() As System.Web.UI.WebControls.RadioButton
            Dim ctrl As New System.Web.UI.WebControls.RadioButton()
            radMinScore = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radMinScore"
            ctrl.GroupName = "charge"
            ctrl.Checked = True
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onclick", "nopaytr()")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpScoreMin() As System.Web.UI.WebControls.DropDownList
            Dim ctrl As New System.Web.UI.WebControls.DropDownList()
            drpScoreMin = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpScoreMin"
            ctrl.ToolTip = "请选择浏览文章积分下限积分类型。"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtMinScore() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtMinScore = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtMinScore"
            ctrl.Width = New System.Web.UI.WebControls.Unit(30.0, System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.Text = "0"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlradOnce() As System.Web.UI.WebControls.RadioButton
            Dim ctrl As New System.Web.UI.WebControls.RadioButton()
            radOnce = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radOnce"
            ctrl.GroupName = "charge"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onclick", "noRepeat()")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlradRepeat() As System.Web.UI.WebControls.RadioButton
            Dim ctrl As New System.Web.UI.WebControls.RadioButton()
            radRepeat = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radRepeat"
            ctrl.GroupName = "charge"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("onclick", "yesRepeat()")
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlradHours() As System.Web.UI.WebControls.RadioButton
            Dim ctrl As New System.Web.UI.WebControls.RadioButton()
            radHours = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radHours"
            ctrl.GroupName = "charge2"
            ctrl.Checked = True
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtHours() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtHours = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtHours"
            ctrl.Text = "0"
            ctrl.Width = New System.Web.UI.WebControls.Unit(30.0, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlradRead() As System.Web.UI.WebControls.RadioButton
            Dim ctrl As New System.Web.UI.WebControls.RadioButton()
            radRead = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radRead"
            ctrl.GroupName = "charge2"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTimes() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtTimes = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtTimes"
            ctrl.Text = "0"
            ctrl.Width = New System.Web.UI.WebControls.Unit(30.0, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlradAll() As System.Web.UI.WebControls.RadioButton
            Dim ctrl As New System.Web.UI.WebControls.RadioButton()
            radAll = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radAll"
            ctrl.GroupName = "charge2"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlradOnceOk() As System.Web.UI.WebControls.RadioButton
            Dim ctrl As New System.Web.UI.WebControls.RadioButton()
            radOnceOk = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "radOnceOk"
            ctrl.GroupName = "charge2"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As Global.Tordevik.Control.Validator.CustomClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.CustomClientValidator()
            validator.ClientFunction = "valTxt"
            validator.ErrorMessage = "浏览费率设置有错误，请检查重新填写。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control38(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.CustomClientValidator = __BuildControl__control39()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer17() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim ctrl As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer17 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ValidatorContainer17"
            ctrl.ContainerId = "sumSiteSetting"
            ctrl.ControlToValidate = "txtHours"
            __BuildControl__control38(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtHoursTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            txtHoursTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtHoursTip"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))
            Dim container As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer17()
            parser.AddParsedSubObject(container)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldrpSpendScore() As System.Web.UI.WebControls.DropDownList
            Dim ctrl As New System.Web.UI.WebControls.DropDownList()
            drpSpendScore = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "drpSpendScore"
            ctrl.ToolTip = "选择收费积分类型。"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSpendScore() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            txtSpendScore = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtSpendScore"
            ctrl.Width = New System.Web.UI.WebControls.Unit(30.0, System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.Text = "0"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As Global.Tordevik.Control.Validator.InputNumberClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputNumberClientValidator()
            validator.ErrorMessage = "积分应为数字。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control40(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control41()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer2() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim ctrl As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ValidatorContainer2"
            ctrl.ContainerId = "sumSiteSetting"
            ctrl.ControlToValidate = "txtSpendScore"
            __BuildControl__control40(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSpendScoreTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            txtSpendScoreTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtSpendScoreTip"
            Dim parser As System.Web.UI.IParserAccessor = ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                "))
            Dim container As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer2()
            parser.AddParsedSubObject(container)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllitCue() As System.Web.UI.WebControls.Literal
            Dim ctrl As New System.Web.UI.WebControls.Literal()
            litCue = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "litCue"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control42(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        <table width=""100%"" border=""0"" cellpadding=""0"" cellspacing=""0"" class=""tab1"">" & vbCrLf & "                    "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As System.Web.UI.WebControls.Literal
            Dim ctrl As New System.Web.UI.WebControls.Literal()
            ctrl.TemplateControl = Me
            ctrl.ID = "LiteralCustomFieldLabel"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As System.Web.UI.WebControls.Literal
            Dim ctrl As New System.Web.UI.WebControls.Literal()
            ctrl.TemplateControl = Me
            ctrl.ID = "LiteralCustomFieldControl"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control43(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""textright"" style=""width:100px"">" & vbCrLf & "                                "))
            Dim labelLiteral As System.Web.UI.WebControls.Literal = __BuildControl__control44()
            parser.AddParsedSubObject(labelLiteral)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
            Dim controlLiteral As System.Web.UI.WebControls.Literal = __BuildControl__control45()
            parser.AddParsedSubObject(controlLiteral)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control46(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                        </table>" & vbCrLf & "                    "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlRepeaterCustomFields() As System.Web.UI.WebControls.Repeater
            Dim ctrl As New System.Web.UI.WebControls.Repeater()
            RepeaterCustomFields = ctrl
            ctrl.TemplateControl = Me
            ctrl.HeaderTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control42))
            ctrl.ItemTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control43))
            ctrl.FooterTemplate = New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control46))
            ctrl.ID = "RepeaterCustomFields"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Global.Tordevik.Control.Button
            Dim ctrl As New Global.Tordevik.Control.Button()
            btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ctrl.EnableClientValidate = True
            ctrl.Text = "提 交"
            RemoveHandler ctrl.Click, AddressOf MyBase.btnSave_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnSave_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnBack() As Global.Tordevik.Control.Button
            Dim ctrl As New Global.Tordevik.Control.Button()
            btnBack = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnBack"
            ctrl.EnableClientValidate = False
            ctrl.Text = "返 回"
            RemoveHandler ctrl.Click, AddressOf MyBase.btnBack_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnBack_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlsumSiteSetting() As Global.Tordevik.Control.Validator.ValidatorSummary
            Dim ctrl As New Global.Tordevik.Control.Validator.ValidatorSummary()
            sumSiteSetting = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "sumSiteSetting"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhiddenFieldSpecialID() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As New System.Web.UI.WebControls.HiddenField()
            hiddenFieldSpecialID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hiddenFieldSpecialID"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim litColumnControl As System.Web.UI.WebControls.Literal = __BuildControllitColumn()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(litColumnControl)
            Dim radNewsTypeControl As System.Web.UI.WebControls.RadioButtonList = __BuildControlradNewsType()
            parser.AddParsedSubObject(radNewsTypeControl)
            Dim chkAllowPicControl As System.Web.UI.WebControls.CheckBox = __BuildControlchkAllowPic()
            parser.AddParsedSubObject(chkAllowPicControl)
            Dim txtShowOrderControl As Global.Tordevik.Control.TextBox = __BuildControltxtShowOrder()
            parser.AddParsedSubObject(txtShowOrderControl)
            Dim txtShowOrderTipControl As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtShowOrderTip()
            parser.AddParsedSubObject(txtShowOrderTipControl)
            Dim validatorContainer1Control As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
            parser.AddParsedSubObject(validatorContainer1Control)
            Dim hiddenFieldRelationSpecialControl As System.Web.UI.WebControls.HiddenField = __BuildControlHiddenFieldRelationSpecial()
            parser.AddParsedSubObject(hiddenFieldRelationSpecialControl)
            Dim txtTitleControl As Global.Tordevik.Control.TextBox = __BuildControltxtTitle()
            parser.AddParsedSubObject(txtTitleControl)
            Dim txtTitleTipControl As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtTitleTip()
            parser.AddParsedSubObject(txtTitleTipControl)
            Dim validatorContainer19Control As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer19()
            parser.AddParsedSubObject(validatorContainer19Control)
            Dim txtSubRTitleControl As Global.Tordevik.Control.TextBox = __BuildControltxtSubRTitle()
            parser.AddParsedSubObject(txtSubRTitleControl)
            Dim txtOpenUrlControl As Global.Tordevik.Control.TextBox = __BuildControltxtOpenUrl()
            parser.AddParsedSubObject(txtOpenUrlControl)
            Dim txtImgUrlControl As Global.Tordevik.Control.TextBox = __BuildControltxtImgUrl()
            parser.AddParsedSubObject(txtImgUrlControl)
            Dim fileUploadImageControl As System.Web.UI.WebControls.FileUpload = __BuildControlFileUploadImage()
            parser.AddParsedSubObject(fileUploadImageControl)
            Dim autoReleaseThumbnailsControl As System.Web.UI.WebControls.CheckBox = __BuildControlCheckBoxAutoReleaseThumbnails()
            parser.AddParsedSubObject(autoReleaseThumbnailsControl)
            Dim txtThumbnailsControl As Global.Tordevik.Control.TextBox = __BuildControltxtThumbnails()
            parser.AddParsedSubObject(txtThumbnailsControl)
            Dim fileUploadThumbnailsControl As System.Web.UI.WebControls.FileUpload = __BuildControlFileUploadThumbnails()
            parser.AddParsedSubObject(fileUploadThumbnailsControl)
            Dim txtTagControl As Global.Tordevik.Control.TextBox = __BuildControltxtTag()
            parser.AddParsedSubObject(txtTagControl)
            Dim chkRemeberTagControl As System.Web.UI.WebControls.CheckBox = __BuildControlchkRemeberTag()
            parser.AddParsedSubObject(chkRemeberTagControl)
            Dim txtTagTipControl As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtTagTip()
            parser.AddParsedSubObject(txtTagTipControl)
            Dim radSetIntroControl As System.Web.UI.WebControls.RadioButtonList = __BuildControlradSetIntro()
            parser.AddParsedSubObject(radSetIntroControl)
            Dim div4Control As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControlDiv4()
            parser.AddParsedSubObject(div4Control)
            Dim txtIntroControl As Global.Tordevik.Control.TextBox = __BuildControltxtintro()
            parser.AddParsedSubObject(txtIntroControl)
            Dim fckContentControl As System.Web.UI.WebControls.TextBox = __BuildControlFCKContent()
            parser.AddParsedSubObject(fckContentControl)
            Dim txtAuthorControl As Global.Tordevik.Control.TextBox = __BuildControltxtAuthor()
            parser.AddParsedSubObject(txtAuthorControl)
            Dim chkRemeberAuthorControl As System.Web.UI.WebControls.CheckBox = __BuildControlchkRemeberAuthor()
            parser.AddParsedSubObject(chkRemeberAuthorControl)
            Dim txtSourceControl As Global.Tordevik.Control.TextBox = __BuildControltxtSource()
            parser.AddParsedSubObject(txtSourceControl)
            Dim chkRemeberSourceControl As System.Web.UI.WebControls.CheckBox = __BuildControlchkRemeberSource()
            parser.AddParsedSubObject(chkRemeberSourceControl)
            Dim chkProListControl As System.Web.UI.WebControls.CheckBoxList = __BuildControlchkProList()
            parser.AddParsedSubObject(chkProListControl)
            Dim txtMetaKeyControl As Global.Tordevik.Control.TextBox = __BuildControltxtMetaKey()
            parser.AddParsedSubObject(txtMetaKeyControl)
            Dim txtMetaDisControl As Global.Tordevik.Control.TextBox = __BuildControltxtMetaDis()
            parser.AddParsedSubObject(txtMetaDisControl)
            Dim radStateControl As System.Web.UI.WebControls.RadioButtonList = __BuildControlRadState()
            parser.AddParsedSubObject(radStateControl)
            Dim radLstAllowCommentControl As System.Web.UI.WebControls.RadioButtonList = __BuildControlradLstAllowComment()
            parser.AddParsedSubObject(radLstAllowCommentControl)
            Dim commentRequireAuditControl As System.Web.UI.WebControls.RadioButtonList = __BuildControlRadioButtonListCommentRequireAudit()
            parser.AddParsedSubObject(commentRequireAuditControl)
            Dim radLstViewControl As System.Web.UI.WebControls.RadioButtonList = __BuildControlradLstView()
            parser.AddParsedSubObject(radLstViewControl)
            Dim txtDyModelControl As Global.Tordevik.Control.TextBox = __BuildControltxtDyModel()
            parser.AddParsedSubObject(txtDyModelControl)
            Dim txtSilenceModelControl As Global.Tordevik.Control.TextBox = __BuildControltxtSilenceModel()
            parser.AddParsedSubObject(txtSilenceModelControl)
            Dim txtAllCountControl As Global.Tordevik.Control.TextBox = __BuildControltxtAllCount()
            parser.AddParsedSubObject(txtAllCountControl)
            Dim txtAllCountTipControl As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtAllCountTip()
            parser.AddParsedSubObject(txtAllCountTipControl)
            Dim txtDayCountControl As Global.Tordevik.Control.TextBox = __BuildControltxtDayCount()
            parser.AddParsedSubObject(txtDayCountControl)
            Dim txtDayCountTipControl As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtDayCountTip()
            parser.AddParsedSubObject(txtDayCountTipControl)
            Dim txtWeekCountControl As Global.Tordevik.Control.TextBox = __BuildControltxtWeekCount()
            parser.AddParsedSubObject(txtWeekCountControl)
            Dim txtWeekCountTipControl As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtWeekCountTip()
            parser.AddParsedSubObject(txtWeekCountTipControl)
            Dim txtMonthCountControl As Global.Tordevik.Control.TextBox = __BuildControltxtMonthCount()
            parser.AddParsedSubObject(txtMonthCountControl)
            Dim txtMonthCountTipControl As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtMonthCountTip()
            parser.AddParsedSubObject(txtMonthCountTipControl)
            Dim rdpurViewControl As System.Web.UI.WebControls.RadioButtonList = __BuildControlrdpurView()
            parser.AddParsedSubObject(rdpurViewControl)
            Dim div9Control As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControlDiv9()
            parser.AddParsedSubObject(div9Control)
            Dim chkLstUserControl As System.Web.UI.WebControls.CheckBoxList = __BuildControlchkLstUser()
            parser.AddParsedSubObject(chkLstUserControl)
            Dim radMinScoreControl As System.Web.UI.WebControls.RadioButton = __BuildControlradMinScore()
            parser.AddParsedSubObject(radMinScoreControl)
            Dim drpScoreMinControl As System.Web.UI.WebControls.DropDownList = __BuildControldrpScoreMin()
            parser.AddParsedSubObject(drpScoreMinControl)
            Dim txtMinScoreControl As System.Web.UI.WebControls.TextBox = __BuildControltxtMinScore()
            parser.AddParsedSubObject(txtMinScoreControl)
            Dim radOnceControl As System.Web.UI.WebControls.RadioButton = __BuildControlradOnce()
            parser.AddParsedSubObject(radOnceControl)
            Dim radRepeatControl As System.Web.UI.WebControls.RadioButton = __BuildControlradRepeat()
            parser.AddParsedSubObject(radRepeatControl)
            Dim radHoursControl As System.Web.UI.WebControls.RadioButton = __BuildControlradHours()
            parser.AddParsedSubObject(radHoursControl)
            Dim txtHoursControl As System.Web.UI.WebControls.TextBox = __BuildControltxtHours()
            parser.AddParsedSubObject(txtHoursControl)
            Dim radReadControl As System.Web.UI.WebControls.RadioButton = __BuildControlradRead()
            parser.AddParsedSubObject(radReadControl)
            Dim txtTimesControl As System.Web.UI.WebControls.TextBox = __BuildControltxtTimes()
            parser.AddParsedSubObject(txtTimesControl)
            Dim radAllControl As System.Web.UI.WebControls.RadioButton = __BuildControlradAll()
            parser.AddParsedSubObject(radAllControl)
            Dim radOnceOkControl As System.Web.UI.WebControls.RadioButton = __BuildControlradOnceOk()
            parser.AddParsedSubObject(radOnceOkControl)
            Dim txtHoursTipControl As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtHoursTip()
            parser.AddParsedSubObject(txtHoursTipControl)
            Dim drpSpendScoreControl As System.Web.UI.WebControls.DropDownList = __BuildControldrpSpendScore()
            parser.AddParsedSubObject(drpSpendScoreControl)
            Dim txtSpendScoreControl As System.Web.UI.WebControls.TextBox = __BuildControltxtSpendScore()
            parser.AddParsedSubObject(txtSpendScoreControl)
            Dim txtSpendScoreTipControl As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtSpendScoreTip()
            parser.AddParsedSubObject(txtSpendScoreTipControl)
            Dim litCueControl As System.Web.UI.WebControls.Literal = __BuildControllitCue()
            parser.AddParsedSubObject(litCueControl)
            Dim repeaterCustomFieldsControl As System.Web.UI.WebControls.Repeater = __BuildControlRepeaterCustomFields()
            parser.AddParsedSubObject(repeaterCustomFieldsControl)
            Dim btnSaveControl As Global.Tordevik.Control.Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(btnSaveControl)
            Dim btnBackControl As Global.Tordevik.Control.Button = __BuildControlbtnBack()
            parser.AddParsedSubObject(btnBackControl)
            Dim sumSiteSettingControl As Global.Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumSiteSetting()
            parser.AddParsedSubObject(sumSiteSettingControl)
            Dim hiddenFieldSpecialIDControl As System.Web.UI.WebControls.HiddenField = __BuildControlhiddenFieldSpecialID()
            parser.AddParsedSubObject(hiddenFieldSpecialIDControl)
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __RenderContent2))
        End Sub

        Private Sub __RenderContent2(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            MyBase.WriteUTF8ResourceString(__w, 95098, 1409, True)
            __w.Write(txtSource.ClientID)
            __w.Write(""").value = objs.title;" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function getValueAuthor(objs) {" & vbCrLf & "            $get(""")
            __w.Write(txtAuthor.ClientID)
            __w.Write(""").value = objs.title;" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function isUser(objs) {" & vbCrLf & "            if (objs.value == ""3"") {" & vbCrLf & "                $(""#trUser"").show();" & vbCrLf & "                $(""#trScore"").show();" & vbCrLf & "                if ($get(""")
            __w.Write(radMinScore.ClientID)
            __w.Write(""").checked == false) {" & vbCrLf & "                    $(""#trPaySorce"").show();" & vbCrLf & "                }" & vbCrLf & "            }" & vbCrLf & "            else if (objs.value == ""2"") {" & vbCrLf & "            $(""#trUser"").hide();" & vbCrLf & "            $(""#trScore"").show();" & vbCrLf & "                if ($get(""")
            __w.Write(radMinScore.ClientID)
            __w.Write(""").checked == false) {" & vbCrLf & "                    $(""#trPaySorce"").show();" & vbCrLf & "                }" & vbCrLf & "            }" & vbCrLf & "            else {" & vbCrLf & "                $(""#trUser"").hide();" & vbCrLf & "                $(""#trScore"").hide();" & vbCrLf & "                if ($get(""")
            __w.Write(radMinScore.ClientID)
            __w.Write(""").checked == false) {" & vbCrLf & "                    $(""#trPaySorce"").hide();" & vbCrLf & "                }" & vbCrLf & vbCrLf & "            }" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        $(document).ready(function() {" & vbCrLf & "            var objs = {};" & vbCrLf & "            if ($get(""")
            __w.Write(rdpurView.ClientID)
            __w.Write(""" + ""_0"").checked) {" & vbCrLf & "                objs[""value""] = 0;" & vbCrLf & "            }" & vbCrLf & "            else if ($get(""")
            __w.Write(rdpurView.ClientID)
            __w.Write(""" + ""_1"").checked) {" & vbCrLf & "                objs[""value""] = 1;" & vbCrLf & "            }" & vbCrLf & "            else if ($get(""")
            __w.Write(rdpurView.ClientID)
            __w.Write(""" + ""_2"").checked) {" & vbCrLf & "                objs[""value""] = 2;" & vbCrLf & "            }" & vbCrLf & "            else if ($get(""")
            __w.Write(rdpurView.ClientID)
            __w.Write(""" + ""_3"").checked) {" & vbCrLf & "                objs[""value""] = 3;" & vbCrLf & "            }" & vbCrLf & vbCrLf & "            var objvalues = {};" & vbCrLf & "            if ($get(""")
            __w.Write(radNewsType.ClientID)
            __w.Write(""" + ""_0"").checked) {" & vbCrLf & "                objvalues[""value""] = 0;" & vbCrLf & "            }" & vbCrLf & "            else if ($get(""")
            __w.Write(radNewsType.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 96507, 924, False)
            __w.Write(txtTag.ClientID)
            __w.Write(""").value != """") {" & vbCrLf & "                $get(""")
            __w.Write(txtTag.ClientID)
            __w.Write(""").value += "","" + values;" & vbCrLf & "            }" & vbCrLf & "            else {" & vbCrLf & "                $get(""")
            __w.Write(txtTag.ClientID)
            __w.Write(""").value = values;" & vbCrLf & "            }" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function okdyTemplate(values) {" & vbCrLf & "            $get(""")
            __w.Write(txtDyModel.ClientID)
            __w.Write(""").value = values;" & vbCrLf & "        }" & vbCrLf & "        function okTemplate(values) {" & vbCrLf & "            $get(""")
            __w.Write(txtSilenceModel.ClientID)
            __w.Write(""").value = values;" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function okAuthor(values) {" & vbCrLf & "            $get(""")
            __w.Write(txtAuthor.ClientID)
            __w.Write(""").value = values;" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function okSource(values) {" & vbCrLf & "            $get(""")
            __w.Write(txtSource.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 97431, 971, False)
            parameterContainer.Controls(0).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 98402, 280, False)
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(2).RenderControl(__w)
            __w.Write(vbCrLf & "                            <span style=""padding-left: 30px;"">显示权重：" & vbCrLf & "                                ")
            parameterContainer.Controls(3).RenderControl(__w)
            __w.Write(vbCrLf & "                            </span>")
            parameterContainer.Controls(4).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(5).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 98682, 711, True)
            __w.Write(If(Operation_AddToSpecial, "", "none"))
            MyBase.WriteUTF8ResourceString(__w, 99393, 437, False)
            parameterContainer.Controls(6).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 99830, 1179, False)
            __w.Write(HiddenFieldRelationSpecial.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 101009, 390, False)
            parameterContainer.Controls(7).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(8).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(9).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 101399, 283, False)
            parameterContainer.Controls(10).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 101682, 351, False)
            parameterContainer.Controls(11).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 102033, 600, False)
            parameterContainer.Controls(12).RenderControl(__w)
            __w.Write(vbCrLf & "                                <img id=""txtImgUrlSelect"" alt=""选择文章图片"" src=""../images/s.gif""" & vbCrLf & "                                    class=""readBtn"" onclick=""showSelectFileDialog('")
            __w.Write(txtImgUrl.ClientID)
            __w.Write("',okImg)"" />" & vbCrLf & "                            </span><span id=""spanImageUrlUpload"" style=""display:none;"">" & vbCrLf & "                                ")
            parameterContainer.Controls(13).RenderControl(__w)
            __w.Write(vbCrLf & "                            </span>" & vbCrLf & "                            ")
            parameterContainer.Controls(14).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 102633, 985, False)
            __w.Write(chkAllowPic.ClientID)
            __w.Write(""").attr(""checked"")) {" & vbCrLf & "                                        if ($(""#")
            __w.Write(CheckBoxAutoReleaseThumbnails.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 103618, 678, True)
            __w.Write(CheckBoxAutoReleaseThumbnails.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 104296, 739, False)
            parameterContainer.Controls(15).RenderControl(__w)
            __w.Write(vbCrLf & "                                <img id=""txtThumbnailsSelect"" alt=""请选择图片。"" src=""../images/s.gif""" & vbCrLf & "                                    class=""readBtn"" onclick=""showSelectFileDialog('")
            __w.Write(txtThumbnails.ClientID)
            __w.Write("',okThumbnails)"" />" & vbCrLf & "                            </span><span id=""spanThumbnailsUpload"" style=""display:none;"">" & vbCrLf & "                                ")
            parameterContainer.Controls(16).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 105035, 1672, False)
            parameterContainer.Controls(17).RenderControl(__w)
            __w.Write(vbCrLf & "                            <img alt=""请选择关键字。"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectTag()"" />" & vbCrLf & "                            &nbsp;&nbsp;" & vbCrLf & "                            ")
            parameterContainer.Controls(18).RenderControl(__w)
            __w.Write("记忆" & vbCrLf & "                            ")
            parameterContainer.Controls(19).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 106707, 297, False)
            parameterContainer.Controls(20).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(21).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 107004, 293, False)
            parameterContainer.Controls(22).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 107297, 441, False)
            parameterContainer.Controls(23).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 107738, 310, False)
            parameterContainer.Controls(24).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 108048, 673, False)
            parameterContainer.Controls(25).RenderControl(__w)
            __w.Write(vbCrLf & "                            &nbsp;&nbsp;来源:")
            parameterContainer.Controls(26).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 108721, 661, False)
            parameterContainer.Controls(27).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 109382, 280, False)
            parameterContainer.Controls(28).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 109662, 287, False)
            parameterContainer.Controls(29).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 109949, 284, False)
            parameterContainer.Controls(30).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 110233, 286, False)
            parameterContainer.Controls(31).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 110519, 501, False)
            parameterContainer.Controls(32).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 111020, 291, False)
            parameterContainer.Controls(33).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 111311, 285, False)
            parameterContainer.Controls(34).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 111596, 295, False)
            parameterContainer.Controls(35).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 111891, 504, False)
            parameterContainer.Controls(36).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 112395, 492, False)
            parameterContainer.Controls(37).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(38).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 112887, 286, False)
            parameterContainer.Controls(39).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(40).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 113173, 286, False)
            parameterContainer.Controls(41).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(42).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 113459, 286, False)
            parameterContainer.Controls(43).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(44).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 113745, 472, False)
            parameterContainer.Controls(45).RenderControl(__w)
            __w.Write(vbCrLf & "                            ")
            parameterContainer.Controls(46).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 114217, 318, False)
            parameterContainer.Controls(47).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 114535, 328, False)
            parameterContainer.Controls(48).RenderControl(__w)
            __w.Write("需要达到积分类型为" & vbCrLf & "                            ")
            parameterContainer.Controls(49).RenderControl(__w)
            __w.Write(vbCrLf & "                            的积分，" & vbCrLf & "                            ")
            parameterContainer.Controls(50).RenderControl(__w)
            __w.Write(vbCrLf & "                            单位才能阅读" & vbCrLf & "                            <br />" & vbCrLf & "                            ")
            parameterContainer.Controls(51).RenderControl(__w)
            __w.Write("一次性收费<br />" & vbCrLf & "                            ")
            parameterContainer.Controls(52).RenderControl(__w)
            __w.Write("重复收费" & vbCrLf & "                            <br />" & vbCrLf & "                            <div id=""payForType"" style=""display: none; padding-left: 10px;"">" & vbCrLf & "                                ")
            parameterContainer.Controls(53).RenderControl(__w)
            __w.Write("间隔上一次收费后，每")
            parameterContainer.Controls(54).RenderControl(__w)
            __w.Write("小时收费一次<br />" & vbCrLf & "                                ")
            parameterContainer.Controls(55).RenderControl(__w)
            __w.Write("会员阅读同一文章，每")
            parameterContainer.Controls(56).RenderControl(__w)
            __w.Write("次收费一次<br />" & vbCrLf & "                                ")
            parameterContainer.Controls(57).RenderControl(__w)
            __w.Write("上述两者同时满足收费一次<br />" & vbCrLf & "                                ")
            parameterContainer.Controls(58).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 114863, 331, False)
            __w.Write(txtHours.ClientID)
            __w.Write(""").value)) {" & vbCrLf & "                                        return false;" & vbCrLf & "                                    }" & vbCrLf & "                                    if (!reg.test($get(""")
            __w.Write(txtTimes.ClientID)
            __w.Write(""").value)) {" & vbCrLf & "                                        return false;" & vbCrLf & "                                    }" & vbCrLf & "                                    if (!reg.test($get(""")
            __w.Write(txtMinScore.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 115194, 262, True)
            parameterContainer.Controls(59).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 115456, 334, False)
            parameterContainer.Controls(60).RenderControl(__w)
            __w.Write(vbCrLf & "                            的积分，")
            parameterContainer.Controls(61).RenderControl(__w)
            __w.Write(vbCrLf & "                            单位")
            parameterContainer.Controls(62).RenderControl(__w)
            __w.Write(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            </div>" & vbCrLf & "            <div id=""fourth"" class=""tabsDiv "">" & vbCrLf & "                ")
            parameterContainer.Controls(63).RenderControl(__w)
            __w.Write(vbCrLf & "                ")
            parameterContainer.Controls(64).RenderControl(__w)
            __w.Write(vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
            parameterContainer.Controls(65).RenderControl(__w)
            __w.Write(vbCrLf & "            ")
            parameterContainer.Controls(66).RenderControl(__w)
            __w.Write(vbCrLf & "        </div>" & vbCrLf & "        ")
            parameterContainer.Controls(67).RenderControl(__w)
            __w.Write(vbCrLf & "    </div>" & vbCrLf & "    ")
            parameterContainer.Controls(68).RenderControl(__w)
            __w.Write(vbCrLf & "      <script type=""text/javascript"">" & vbCrLf & "          $(function() {" & vbCrLf & "              changePictureState($get(""")
            __w.Write(chkAllowPic.ClientID)
            __w.Write("""));" & vbCrLf & "          });" & vbCrLf & "    </script>" & vbCrLf)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_news_updatenews_aspx)
            __ctrl.MasterPageFile = "../form.master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 2145573671
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
