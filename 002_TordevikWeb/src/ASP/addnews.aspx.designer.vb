Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Public Class admin_news_addnews_aspx
    Inherits Tordevik.Web.Manage.News.addnews
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/News/addnews.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/News/addnews.aspx"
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
    '''自动生成的属性。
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
    '''自动生成的属性。
    '''</remarks>
    Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControlhyperLinkNewsList() As HyperLink
        Dim ctrl As New HyperLink()
        hyperLinkNewsList = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "hyperLinkNewsList"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("文章管理"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;"))
        Dim newsListLink As HyperLink = __BuildControlhyperLinkNewsList()
        parser.AddParsedSubObject(newsListLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    &gt; 新增文章" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControllitColumn() As Literal
        Dim ctrl As New Literal()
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
        CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "changePictureState(this)")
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
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align: right;")
        ctrl.Text = "0"
        ctrl.Width = New Unit(25.0, UnitType.Pixel)
        ctrl.ToolTip = ""
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtShowOrderTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        txtShowOrderTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtShowOrderTip"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As New Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "权重只能为大于等于0的整数。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Nullable = False
        ctrl.ID = "ValidatorContainer1"
        ctrl.Description = "请填写权重。按权重排序时，权重越大越靠前。"
        ctrl.ControlToValidate = "txtShowOrder"
        ctrl.ContainerId = "sumSiteSetting"
        __BuildControl__control2(ctrl.Validators)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHiddenFieldRelationSpecial() As HiddenField
        Dim ctrl As New HiddenField()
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
    Private Function __BuildControl__control5() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "文章标题不能为空。"
        validator.UpperBound = 100
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control5()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer19() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer19 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Nullable = False
        ctrl.ID = "ValidatorContainer19"
        ctrl.Description = "文章标题"
        ctrl.ControlToValidate = "txtTitle"
        ctrl.ContainerId = "sumSiteSetting"
        __BuildControl__control4(ctrl.Validators)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSubRTitle() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        txtSubRTitle = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtSubRTitle"
        ctrl.MaxLength = 100
        ctrl.Width = New Unit(400.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtImgUrl() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        txtImgUrl = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtImgUrl"
        ctrl.MaxLength = 500
        ctrl.Text = ""
        ctrl.Width = New Unit(400.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlFileUploadImage() As FileUpload
        Dim ctrl As New FileUpload()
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
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtTagTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        txtTagTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtTagTip"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "msgNone")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                请填写关键字。例如：""音乐,mp3,下载""，请使用英文"",""分隔各关键字，可以为空。" & vbCrLf & "                            "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As ListItem
        Dim item As New ListItem()
        item.Selected = True
        CType(item, IAttributeAccessor).SetAttribute("OnClick", "isAutoSet(this)")
        item.Value = "0"
        item.Text = "自动获取" & ChrW(&HA0)
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As ListItem
        Dim item As New ListItem()
        CType(item, IAttributeAccessor).SetAttribute("OnClick", "isAutoSet(this)")
        item.Value = "1"
        item.Text = "手动填写" & ChrW(&HA0)
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As ListItemCollection)
        Dim autoItem As ListItem = __BuildControl__control7()
        __ctrl.Add(autoItem)
        Dim manualItem As ListItem = __BuildControl__control8()
        __ctrl.Add(manualItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlradSetIntro() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        radSetIntro = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "radSetIntro"
        ctrl.RepeatColumns = 2
        ctrl.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control6(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDiv4() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        Div4 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "Div4"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "msgNormal")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("请选择导读设置方式。自动获取将自动截取纯文本内容前两百字。 "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtintro() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        txtintro = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtintro"
        ctrl.TextMode = TextBoxMode.MultiLine
        ctrl.Width = New Unit(97.0, UnitType.Percentage)
        ctrl.Height = New Unit(45.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlFCKContent() As TextBox
        Dim ctrl As New TextBox()
        FCKContent = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "FCKContent"
        ctrl.TextMode = TextBoxMode.MultiLine
        ctrl.CssClass = "ckeditor"
        ctrl.Height = New Unit(500.0, UnitType.Pixel)
        ctrl.Width = New Unit(100.0, UnitType.Percentage)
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
        ctrl.TextMode = TextBoxMode.MultiLine
        ctrl.Height = New Unit(45.0, UnitType.Pixel)
        ctrl.Width = New Unit(97.0, UnitType.Percentage)
        ctrl.MaxLength = 500
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "内容草稿" & ChrW(&HA0)
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As ListItem
        Dim item As New ListItem()
        item.Value = "2"
        item.Text = "等待审核" & ChrW(&HA0)
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As ListItem
        Dim item As New ListItem()
        item.Value = "3"
        item.Selected = True
        item.Text = "审核通过" & ChrW(&HA0)
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As ListItemCollection)
        Dim draftItem As ListItem = __BuildControl__control10()
        __ctrl.Add(draftItem)
        Dim pendingItem As ListItem = __BuildControl__control11()
        __ctrl.Add(pendingItem)
        Dim approvedItem As ListItem = __BuildControl__control12()
        __ctrl.Add(approvedItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadState() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        RadState = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadState"
        ctrl.RepeatColumns = 3
        ctrl.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control9(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDiv14() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        Div14 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "Div14"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "msgNormal")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("请选择文章内容状态。 "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As ListItem
        Dim item As New ListItem()
        item.Selected = True
        item.Text = "是"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As ListItem
        Dim item As New ListItem()
        item.Text = "否"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(ByVal __ctrl As ListItemCollection)
        Dim yesItem As ListItem = __BuildControl__control14()
        __ctrl.Add(yesItem)
        Dim noItem As ListItem = __BuildControl__control15()
        __ctrl.Add(noItem)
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
        __BuildControl__control13(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "是"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Selected = True
        item.Text = "否"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As ListItemCollection)
        Dim yesItem As ListItem = __BuildControl__control17()
        __ctrl.Add(yesItem)
        Dim noItem As ListItem = __BuildControl__control18()
        __ctrl.Add(noItem)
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
        __BuildControl__control16(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As ListItem
        Dim item As New ListItem()
        item.Selected = True
        item.Text = "动态浏览" & ChrW(&HA0) & ChrW(&HA0)
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As ListItem
        Dim item As New ListItem()
        item.Text = "静态浏览" & ChrW(&HA0) & ChrW(&HA0)
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control19(ByVal __ctrl As ListItemCollection)
        Dim dynamicItem As ListItem = __BuildControl__control20()
        __ctrl.Add(dynamicItem)
        Dim staticItem As ListItem = __BuildControl__control21()
        __ctrl.Add(staticItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlradLstView() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        radLstView = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "radLstView"
        ctrl.RepeatColumns = 2
        ctrl.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control19(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtDyModel() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        txtDyModel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtDyModel"
        ctrl.Text = ""
        ctrl.Width = New Unit(250.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSilenceModel() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        txtSilenceModel = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtSilenceModel"
        ctrl.Text = ""
        ctrl.Width = New Unit(250.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAllCount() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        txtAllCount = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtAllCount"
        ctrl.Text = "0"
        ctrl.Width = New Unit(100.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As New Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "点击数应为数字。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control22(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control23()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer3() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer3 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer3"
        ctrl.ContainerId = "sumSiteSetting"
        ctrl.Nullable = False
        ctrl.ControlToValidate = "txtAllCount"
        __BuildControl__control22(ctrl.Validators)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAllCountTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        txtAllCountTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtAllCountTip"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Dim validatorCtrl As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer3()
        parser.AddParsedSubObject(validatorCtrl)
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
    Private Function __BuildControl__control25() As Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As New Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "点击数应为数字。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control24(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control25()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer4() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer4 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer4"
        ctrl.ContainerId = "sumSiteSetting"
        ctrl.Nullable = False
        ctrl.ControlToValidate = "txtDayCount"
        __BuildControl__control24(ctrl.Validators)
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
        Dim validatorCtrl As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer4()
        parser.AddParsedSubObject(validatorCtrl)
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
    Private Function __BuildControl__control27() As Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As New Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "点击数应为数字。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control26(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control27()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer5() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer5 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer5"
        ctrl.ContainerId = "sumSiteSetting"
        ctrl.Nullable = False
        ctrl.ControlToValidate = "txtWeekCount"
        __BuildControl__control26(ctrl.Validators)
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
        Dim validatorCtrl As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer5()
        parser.AddParsedSubObject(validatorCtrl)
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
    Private Function __BuildControl__control29() As Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As New Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "点击数应为数字。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control28(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control29()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer6() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer6 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer6"
        ctrl.ContainerId = "sumSiteSetting"
        ctrl.ControlToValidate = "txtMonthCount"
        __BuildControl__control28(ctrl.Validators)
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
        Dim validatorCtrl As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer6()
        parser.AddParsedSubObject(validatorCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Selected = True
        CType(item, IAttributeAccessor).SetAttribute("onclick", "isUser(this)")
        item.Text = "继承栏目设置" & ChrW(&HA0) & ChrW(&HA0)
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        CType(item, IAttributeAccessor).SetAttribute("onclick", "isUser(this)")
        item.Text = "开放浏览" & ChrW(&HA0) & ChrW(&HA0)
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As ListItem
        Dim item As New ListItem()
        item.Value = "2"
        CType(item, IAttributeAccessor).SetAttribute("onclick", "isUser(this)")
        item.Text = "登录浏览" & ChrW(&HA0) & ChrW(&HA0)
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As ListItem
        Dim item As New ListItem()
        item.Value = "3"
        CType(item, IAttributeAccessor).SetAttribute("onclick", "isUser(this)")
        item.Text = "指定用户组" & ChrW(&HA0) & ChrW(&HA0)
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control30(ByVal __ctrl As ListItemCollection)
        Dim inheritItem As ListItem = __BuildControl__control31()
        __ctrl.Add(inheritItem)
        Dim openItem As ListItem = __BuildControl__control32()
        __ctrl.Add(openItem)
        Dim loginItem As ListItem = __BuildControl__control33()
        __ctrl.Add(loginItem)
        Dim groupItem As ListItem = __BuildControl__control34()
        __ctrl.Add(groupItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrdpurView() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        rdpurView = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rdpurView"
        ctrl.RepeatLayout = RepeatLayout.Flow
        ctrl.RepeatColumns = 4
        __BuildControl__control30(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDiv9() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        Div9 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "Div9"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "msgNone")
        Dim parser As IParserAccessor = ctrl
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
        ctrl.GroupName = "charge"
        ctrl.Checked = True
        CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "nopaytr()")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldrpScoreMin() As DropDownList
        Dim ctrl As New DropDownList()
        drpScoreMin = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "drpScoreMin"
        ctrl.ToolTip = "请选择浏览文章积分下限积分类型。"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtMinScore() As TextBox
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
        CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "noRepeat()")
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
        CType(ctrl, IAttributeAccessor).SetAttribute("onclick", "yesRepeat()")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlradHours() As RadioButton
        Dim ctrl As New RadioButton()
        radHours = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "radHours"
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
    Private Function __BuildControl__control36() As Tordevik.Control.Validator.CustomClientValidator
        Dim validator As New Tordevik.Control.Validator.CustomClientValidator()
        validator.ClientFunction = "valTxt"
        validator.ErrorMessage = "浏览费率设置有错误，请检查重新填写。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control35(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.CustomClientValidator = __BuildControl__control36()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer17() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer17 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer17"
        ctrl.ContainerId = "sumSiteSetting"
        ctrl.Description = "请按提示填写数据。"
        ctrl.ControlToValidate = "txtHours"
        ctrl.SuccessMessage = "浏览费率设置正确。"
        __BuildControl__control35(ctrl.Validators)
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
        Dim validatorCtrl As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer17()
        parser.AddParsedSubObject(validatorCtrl)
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
        ctrl.ToolTip = "请选择收费积分类型。"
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
    Private Function __BuildControl__control38() As Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As New Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "积分应为数字。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control37(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control38()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer2() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer2 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer2"
        ctrl.ContainerId = "sumSiteSetting"
        ctrl.ControlToValidate = "txtSpendScore"
        __BuildControl__control37(ctrl.Validators)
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
        Dim validatorCtrl As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer2()
        parser.AddParsedSubObject(validatorCtrl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllitCue() As Literal
        Dim ctrl As New Literal()
        litCue = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "litCue"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control39(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <table width=""100%"" border=""0"" cellpadding=""0"" cellspacing=""0"" class=""tab1"">" & vbCrLf & "                    "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As Literal
        Dim ctrl As New Literal()
        ctrl.TemplateControl = Me
        ctrl.ID = "LiteralCustomFieldLabel"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control42() As Literal
        Dim ctrl As New Literal()
        ctrl.TemplateControl = Me
        ctrl.ID = "LiteralCustomFieldControl"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control40(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <tr>" & vbCrLf & "                            <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                                "))
        Dim labelLiteral As Literal = __BuildControl__control41()
        parser.AddParsedSubObject(labelLiteral)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        Dim controlLiteral As Literal = __BuildControl__control42()
        parser.AddParsedSubObject(controlLiteral)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control43(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </table>" & vbCrLf & "                    "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlRepeaterCustomFields() As Repeater
        Dim ctrl As New Repeater()
        RepeaterCustomFields = ctrl
        ctrl.TemplateControl = Me
        ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control39))
        ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control40))
        ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control43))
        ctrl.ID = "RepeaterCustomFields"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Tordevik.Control.Button
        Dim ctrl As New Tordevik.Control.Button()
        btnSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ctrl.EnableClientValidate = True
        ctrl.ValidateGroup = "default"
        ctrl.Text = "提 交"
        RemoveHandler ctrl.Click, AddressOf btnSave_Click
        AddHandler ctrl.Click, AddressOf btnSave_Click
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
        RemoveHandler ctrl.Click, AddressOf btnBack_Click
        AddHandler ctrl.Click, AddressOf btnBack_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlsumSiteSetting() As Tordevik.Control.Validator.ValidatorSummary
        Dim ctrl As New Tordevik.Control.Validator.ValidatorSummary()
        sumSiteSetting = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "sumSiteSetting"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhiddenFieldSpecialID() As HiddenField
        Dim ctrl As New HiddenField()
        hiddenFieldSpecialID = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hiddenFieldSpecialID"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim litColumnCtrl As Literal = __BuildControllitColumn()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(litColumnCtrl)
        Dim chkAllowPicCtrl As CheckBox = __BuildControlchkAllowPic()
        parser.AddParsedSubObject(chkAllowPicCtrl)
        Dim txtShowOrderCtrl As Tordevik.Control.TextBox = __BuildControltxtShowOrder()
        parser.AddParsedSubObject(txtShowOrderCtrl)
        Dim txtShowOrderTipCtrl As HtmlGenericControl = __BuildControltxtShowOrderTip()
        parser.AddParsedSubObject(txtShowOrderTipCtrl)
        Dim validatorContainer1Ctrl As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(validatorContainer1Ctrl)
        Dim relationSpecialCtrl As HiddenField = __BuildControlHiddenFieldRelationSpecial()
        parser.AddParsedSubObject(relationSpecialCtrl)
        Dim txtTitleCtrl As Tordevik.Control.TextBox = __BuildControltxtTitle()
        parser.AddParsedSubObject(txtTitleCtrl)
        Dim txtTitleTipCtrl As HtmlGenericControl = __BuildControltxtTitleTip()
        parser.AddParsedSubObject(txtTitleTipCtrl)
        Dim validatorContainer19Ctrl As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer19()
        parser.AddParsedSubObject(validatorContainer19Ctrl)
        Dim txtSubRTitleCtrl As Tordevik.Control.TextBox = __BuildControltxtSubRTitle()
        parser.AddParsedSubObject(txtSubRTitleCtrl)
        Dim txtImgUrlCtrl As Tordevik.Control.TextBox = __BuildControltxtImgUrl()
        parser.AddParsedSubObject(txtImgUrlCtrl)
        Dim imageUploadCtrl As FileUpload = __BuildControlFileUploadImage()
        parser.AddParsedSubObject(imageUploadCtrl)
        Dim autoThumbnailsCtrl As CheckBox = __BuildControlCheckBoxAutoReleaseThumbnails()
        parser.AddParsedSubObject(autoThumbnailsCtrl)
        Dim txtThumbnailsCtrl As Tordevik.Control.TextBox = __BuildControltxtThumbnails()
        parser.AddParsedSubObject(txtThumbnailsCtrl)
        Dim thumbnailsUploadCtrl As FileUpload = __BuildControlFileUploadThumbnails()
        parser.AddParsedSubObject(thumbnailsUploadCtrl)
        Dim txtTagCtrl As Tordevik.Control.TextBox = __BuildControltxtTag()
        parser.AddParsedSubObject(txtTagCtrl)
        Dim chkRemeberTagCtrl As CheckBox = __BuildControlchkRemeberTag()
        parser.AddParsedSubObject(chkRemeberTagCtrl)
        Dim txtTagTipCtrl As HtmlGenericControl = __BuildControltxtTagTip()
        parser.AddParsedSubObject(txtTagTipCtrl)
        Dim radSetIntroCtrl As RadioButtonList = __BuildControlradSetIntro()
        parser.AddParsedSubObject(radSetIntroCtrl)
        Dim div4Ctrl As HtmlGenericControl = __BuildControlDiv4()
        parser.AddParsedSubObject(div4Ctrl)
        Dim txtIntroCtrl As Tordevik.Control.TextBox = __BuildControltxtintro()
        parser.AddParsedSubObject(txtIntroCtrl)
        Dim contentCtrl As TextBox = __BuildControlFCKContent()
        parser.AddParsedSubObject(contentCtrl)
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
        Dim stateListCtrl As RadioButtonList = __BuildControlRadState()
        parser.AddParsedSubObject(stateListCtrl)
        Dim div14Ctrl As HtmlGenericControl = __BuildControlDiv14()
        parser.AddParsedSubObject(div14Ctrl)
        Dim allowCommentCtrl As RadioButtonList = __BuildControlradLstAllowComment()
        parser.AddParsedSubObject(allowCommentCtrl)
        Dim commentAuditCtrl As RadioButtonList = __BuildControlRadioButtonListCommentRequireAudit()
        parser.AddParsedSubObject(commentAuditCtrl)
        Dim viewModeCtrl As RadioButtonList = __BuildControlradLstView()
        parser.AddParsedSubObject(viewModeCtrl)
        Dim txtDyModelCtrl As Tordevik.Control.TextBox = __BuildControltxtDyModel()
        parser.AddParsedSubObject(txtDyModelCtrl)
        Dim txtSilenceModelCtrl As Tordevik.Control.TextBox = __BuildControltxtSilenceModel()
        parser.AddParsedSubObject(txtSilenceModelCtrl)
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
        Dim viewPermissionCtrl As RadioButtonList = __BuildControlrdpurView()
        parser.AddParsedSubObject(viewPermissionCtrl)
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
        Dim litCueCtrl As Literal = __BuildControllitCue()
        parser.AddParsedSubObject(litCueCtrl)
        Dim customFieldsCtrl As Repeater = __BuildControlRepeaterCustomFields()
        parser.AddParsedSubObject(customFieldsCtrl)
        Dim btnSaveCtrl As Tordevik.Control.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(btnSaveCtrl)
        Dim btnBackCtrl As Tordevik.Control.Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(btnBackCtrl)
        Dim summaryCtrl As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumSiteSetting()
        parser.AddParsedSubObject(summaryCtrl)
        Dim specialIdCtrl As HiddenField = __BuildControlhiddenFieldSpecialID()
        parser.AddParsedSubObject(specialIdCtrl)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent2))
    End Sub

    Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        MyBase.WriteUTF8ResourceString(__w, 53327, 606, True)
        __w.Write(txtSource.ClientID)
        __w.Write(""").value = objs.title;" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function getValueAuthor(objs) {" & vbCrLf & "            $get(""")
        __w.Write(txtAuthor.ClientID)
        __w.Write(""").value = objs.title;" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function isUser(objs) {" & vbCrLf & "            if (objs.value == ""3"") {" & vbCrLf & "                $get(""trUser"").style.display = """";" & vbCrLf & "                $get(""trScore"").style.display = """";" & vbCrLf & "                if ($get(""")
        __w.Write(radMinScore.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 53933, 296, True)
        __w.Write(radMinScore.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 54229, 277, True)
        __w.Write(radMinScore.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 54506, 1024, False)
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
        MyBase.WriteUTF8ResourceString(__w, 55530, 902, False)
        parameterContainer.Controls(0).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 56432, 299, False)
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                            <span style=""padding-left: 30px;"">显示权重：" & vbCrLf & "                                ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "                            </span>")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(4).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 56731, 707, True)
        __w.Write(If(Operation_AddToSpecial, "", "none"))
        MyBase.WriteUTF8ResourceString(__w, 57438, 437, False)
        parameterContainer.Controls(5).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 57875, 1179, False)
        __w.Write(HiddenFieldRelationSpecial.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 59054, 390, False)
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(8).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 59444, 283, False)
        parameterContainer.Controls(9).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 59727, 627, False)
        parameterContainer.Controls(10).RenderControl(__w)
        __w.Write(vbCrLf & "                                <img id=""txtImgUrlSelect"" alt=""请选择图片。"" src=""../images/s.gif"" class=""readBtn""" & vbCrLf & "                                    onclick=""showSelectFileDialog('")
        __w.Write(txtImgUrl.ClientID)
        __w.Write("',okImg)"" />" & vbCrLf & "                            </span><span id=""spanImageUrlUpload"">" & vbCrLf & "                                ")
        parameterContainer.Controls(11).RenderControl(__w)
        __w.Write(vbCrLf & "                            </span>" & vbCrLf & "                            ")
        parameterContainer.Controls(12).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 60354, 993, False)
        __w.Write(chkAllowPic.ClientID)
        __w.Write(""").attr(""checked"")) {" & vbCrLf & "                                        if ($(""#")
        __w.Write(CheckBoxAutoReleaseThumbnails.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 61347, 678, True)
        __w.Write(CheckBoxAutoReleaseThumbnails.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 62025, 825, False)
        parameterContainer.Controls(13).RenderControl(__w)
        __w.Write(vbCrLf & "                                <img id=""txtThumbnailsSelect"" alt=""请选择图片。"" src=""../images/s.gif""" & vbCrLf & "                                    class=""readBtn"" onclick=""showSelectFileDialog('")
        __w.Write(txtThumbnails.ClientID)
        __w.Write("',okThumbnails)"" />" & vbCrLf & "                            </span><span id=""spanThumbnailsUpload"">" & vbCrLf & "                                ")
        parameterContainer.Controls(14).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 62850, 1674, False)
        parameterContainer.Controls(15).RenderControl(__w)
        __w.Write(vbCrLf & "                            <img alt=""请选择关键字。"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectTag()"" />" & vbCrLf & "                            &nbsp;&nbsp;" & vbCrLf & "                            ")
        parameterContainer.Controls(16).RenderControl(__w)
        __w.Write("记忆" & vbCrLf & "                            ")
        parameterContainer.Controls(17).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 64524, 286, False)
        parameterContainer.Controls(18).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(19).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 64810, 316, False)
        parameterContainer.Controls(20).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 65126, 442, False)
        parameterContainer.Controls(21).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 65568, 310, False)
        parameterContainer.Controls(22).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 65878, 673, False)
        parameterContainer.Controls(23).RenderControl(__w)
        __w.Write(vbCrLf & "                            &nbsp;&nbsp;来源:")
        parameterContainer.Controls(24).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 66551, 661, False)
        parameterContainer.Controls(25).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 67212, 280, False)
        parameterContainer.Controls(26).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 67492, 287, False)
        parameterContainer.Controls(27).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 67779, 284, False)
        parameterContainer.Controls(28).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 68063, 286, False)
        parameterContainer.Controls(29).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(30).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 68349, 474, False)
        parameterContainer.Controls(31).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 68823, 292, False)
        parameterContainer.Controls(32).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 69115, 286, False)
        parameterContainer.Controls(33).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 69401, 295, False)
        parameterContainer.Controls(34).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 69696, 480, False)
        parameterContainer.Controls(35).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 70176, 469, False)
        parameterContainer.Controls(36).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(37).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 70645, 286, False)
        parameterContainer.Controls(38).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(39).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 70931, 286, False)
        parameterContainer.Controls(40).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(41).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 71217, 286, False)
        parameterContainer.Controls(42).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(43).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 71503, 473, False)
        parameterContainer.Controls(44).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(45).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 71976, 318, False)
        parameterContainer.Controls(46).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 72294, 328, False)
        parameterContainer.Controls(47).RenderControl(__w)
        __w.Write("需要达到积分类型为" & vbCrLf & "                            ")
        parameterContainer.Controls(48).RenderControl(__w)
        __w.Write(vbCrLf & "                            的积分，" & vbCrLf & "                            ")
        parameterContainer.Controls(49).RenderControl(__w)
        __w.Write(vbCrLf & "                            单位才能阅读" & vbCrLf & "                            <br />" & vbCrLf & "                            ")
        parameterContainer.Controls(50).RenderControl(__w)
        __w.Write("一次性收费<br />" & vbCrLf & "                            ")
        parameterContainer.Controls(51).RenderControl(__w)
        __w.Write("重复收费" & vbCrLf & "                            <br />" & vbCrLf & "                            <div id=""payForType"" style=""display: none; padding-left: 10px;"">" & vbCrLf & "                                ")
        parameterContainer.Controls(52).RenderControl(__w)
        __w.Write("间隔上一次收费后，每")
        parameterContainer.Controls(53).RenderControl(__w)
        __w.Write("小时收费一次<br />" & vbCrLf & "                                ")
        parameterContainer.Controls(54).RenderControl(__w)
        __w.Write("会员阅读同一文章，每")
        parameterContainer.Controls(55).RenderControl(__w)
        __w.Write("次收费一次<br />" & vbCrLf & "                                ")
        parameterContainer.Controls(56).RenderControl(__w)
        __w.Write("上述两者同时满足收费一次<br />" & vbCrLf & "                                ")
        parameterContainer.Controls(57).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 72622, 331, False)
        __w.Write(txtHours.ClientID)
        __w.Write(""").value)) {" & vbCrLf & "                                        return false;" & vbCrLf & "                                    }" & vbCrLf & "                                    if (!reg.test($get(""")
        __w.Write(txtTimes.ClientID)
        __w.Write(""").value)) {" & vbCrLf & "                                        return false;" & vbCrLf & "                                    }" & vbCrLf & "                                    if (!reg.test($get(""")
        __w.Write(txtMinScore.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 72953, 262, True)
        parameterContainer.Controls(58).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 73215, 334, False)
        parameterContainer.Controls(59).RenderControl(__w)
        __w.Write(vbCrLf & "                            的积分，")
        parameterContainer.Controls(60).RenderControl(__w)
        __w.Write(vbCrLf & "                            单位")
        parameterContainer.Controls(61).RenderControl(__w)
        __w.Write(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            </div>" & vbCrLf & "            <div id=""fourth"" class=""tabsDiv "">" & vbCrLf & "                ")
        parameterContainer.Controls(62).RenderControl(__w)
        __w.Write(vbCrLf & "                ")
        parameterContainer.Controls(63).RenderControl(__w)
        __w.Write(vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
        parameterContainer.Controls(64).RenderControl(__w)
        __w.Write(vbCrLf & "            ")
        parameterContainer.Controls(65).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "        ")
        parameterContainer.Controls(66).RenderControl(__w)
        __w.Write(vbCrLf & "    </div>" & vbCrLf & "    ")
        parameterContainer.Controls(67).RenderControl(__w)
        __w.Write(vbCrLf & vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "        $(function() {" & vbCrLf & "            changePictureState($get(""")
        __w.Write(chkAllowPic.ClientID)
        __w.Write("""));" & vbCrLf & "        });" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_news_addnews_aspx)
        __ctrl.MasterPageFile = "../form.master"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -998662004
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
