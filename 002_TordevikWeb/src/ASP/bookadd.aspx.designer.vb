Option Strict On
Option Explicit On

Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_ebook_bookadd_aspx
    Inherits Global.Tordevik.Web.Manage.ebook.bookadd
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/ebook/bookadd.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/ebook/bookadd.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile property.
    '''</summary>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkBookList() As Global.System.Web.UI.WebControls.HyperLink
        Dim link As New Global.System.Web.UI.WebControls.HyperLink()
        Me.HyperLinkBookList = link
        link.TemplateControl = Me
        link.ApplyStyleSheetSkin(Me)
        link.ID = "HyperLinkBookList"
        Dim parser As Global.System.Web.UI.IParserAccessor = link
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("电子书管理"))
        Return link
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt;"))
        Dim bookListLink As Global.System.Web.UI.WebControls.HyperLink = Me.__BuildControlHyperLinkBookList()
        parser.AddParsedSubObject(bookListLink)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    &gt; 新增电子书" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListCategory() As Global.System.Web.UI.WebControls.DropDownList
        Dim list As New Global.System.Web.UI.WebControls.DropDownList()
        Me.DropDownListCategory = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "DropDownListCategory"
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListCategoryTip() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim span As New Global.System.Web.UI.HtmlControls.HtmlGenericControl("span")
        Me.DropDownListCategoryTip = span
        span.TemplateControl = Me
        span.ID = "DropDownListCategoryTip"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Global.Tordevik.Control.Validator.DropDownListClientValidator
        Dim validator As New Global.Tordevik.Control.Validator.DropDownListClientValidator()
        validator.ErrorMessage = "请选择类别。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.DropDownListClientValidator = Me.__BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer1 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer1"
        container.Description = "请选择类别"
        container.ControlToValidate = "DropDownListCategory"
        container.ContainerId = "sumSiteSetting"
        Me.__BuildControl__control2(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxBookName() As Global.Tordevik.Control.TextBox
        Dim box As New Global.Tordevik.Control.TextBox()
        Me.TextBoxBookName = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "TextBoxBookName"
        box.MaxLength = 100
        box.Width = New Global.System.Web.UI.WebControls.Unit(400.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxBookNameTip() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim span As New Global.System.Web.UI.HtmlControls.HtmlGenericControl("span")
        Me.TextBoxBookNameTip = span
        span.TemplateControl = Me
        span.ID = "TextBoxBookNameTip"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Global.Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Global.Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "书名不能为空。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control5()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer19() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer19 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer19"
        container.Description = "请填写电子书名称"
        container.ControlToValidate = "TextBoxBookName"
        container.ContainerId = "sumSiteSetting"
        Me.__BuildControl__control4(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxPublisher() As Global.Tordevik.Control.TextBox
        Dim box As New Global.Tordevik.Control.TextBox()
        Me.TextBoxPublisher = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "TextBoxPublisher"
        box.MaxLength = 100
        box.Width = New Global.System.Web.UI.WebControls.Unit(250.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxAuthor() As Global.Tordevik.Control.TextBox
        Dim box As New Global.Tordevik.Control.TextBox()
        Me.TextBoxAuthor = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "TextBoxAuthor"
        box.MaxLength = 100
        box.Width = New Global.System.Web.UI.WebControls.Unit(250.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxISBN() As Global.Tordevik.Control.TextBox
        Dim box As New Global.Tordevik.Control.TextBox()
        Me.TextBoxISBN = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "TextBoxISBN"
        box.MaxLength = 100
        box.Width = New Global.System.Web.UI.WebControls.Unit(250.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtImgUrl() As Global.Tordevik.Control.TextBox
        Dim box As New Global.Tordevik.Control.TextBox()
        Me.txtImgUrl = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtImgUrl"
        box.MaxLength = 500
        box.Text = ""
        box.Width = New Global.System.Web.UI.WebControls.Unit(400.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlFileUploadImage() As Global.System.Web.UI.WebControls.FileUpload
        Dim upload As New Global.System.Web.UI.WebControls.FileUpload()
        Me.FileUploadImage = upload
        upload.TemplateControl = Me
        upload.ApplyStyleSheetSkin(Me)
        upload.ID = "FileUploadImage"
        upload.Width = New Global.System.Web.UI.WebControls.Unit(400.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return upload
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxAutoReleaseThumbnails() As Global.System.Web.UI.WebControls.CheckBox
        Dim check As New Global.System.Web.UI.WebControls.CheckBox()
        Me.CheckBoxAutoReleaseThumbnails = check
        check.TemplateControl = Me
        check.ApplyStyleSheetSkin(Me)
        check.ID = "CheckBoxAutoReleaseThumbnails"
        check.Checked = True
        check.Text = "自动生成缩略图"
        Return check
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtThumbnails() As Global.Tordevik.Control.TextBox
        Dim box As New Global.Tordevik.Control.TextBox()
        Me.txtThumbnails = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtThumbnails"
        box.MaxLength = 500
        box.Text = ""
        box.Width = New Global.System.Web.UI.WebControls.Unit(400.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlFileUploadThumbnails() As Global.System.Web.UI.WebControls.FileUpload
        Dim upload As New Global.System.Web.UI.WebControls.FileUpload()
        Me.FileUploadThumbnails = upload
        upload.TemplateControl = Me
        upload.ApplyStyleSheetSkin(Me)
        upload.ID = "FileUploadThumbnails"
        upload.Width = New Global.System.Web.UI.WebControls.Unit(400.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return upload
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtTag() As Global.Tordevik.Control.TextBox
        Dim box As New Global.Tordevik.Control.TextBox()
        Me.txtTag = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtTag"
        box.Text = ""
        box.MaxLength = 100
        box.Width = New Global.System.Web.UI.WebControls.Unit(400.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxSummary() As Global.Tordevik.Control.TextBox
        Dim box As New Global.Tordevik.Control.TextBox()
        Me.TextBoxSummary = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "TextBoxSummary"
        box.TextMode = Global.System.Web.UI.WebControls.TextBoxMode.MultiLine
        box.Width = New Global.System.Web.UI.WebControls.Unit(97.0R, Global.System.Web.UI.WebControls.UnitType.Percentage)
        box.Height = New Global.System.Web.UI.WebControls.Unit(100.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCatalogue() As Global.Tordevik.Control.TextBox
        Dim box As New Global.Tordevik.Control.TextBox()
        Me.TextBoxCatalogue = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "TextBoxCatalogue"
        box.TextMode = Global.System.Web.UI.WebControls.TextBoxMode.MultiLine
        box.CssClass = "ckeditor"
        box.Width = New Global.System.Web.UI.WebControls.Unit(97.0R, Global.System.Web.UI.WebControls.UnitType.Percentage)
        box.Height = New Global.System.Web.UI.WebControls.Unit(300.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return box
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlFileUpload1() As Global.System.Web.UI.WebControls.FileUpload
        Dim upload As New Global.System.Web.UI.WebControls.FileUpload()
        Me.FileUpload1 = upload
        upload.TemplateControl = Me
        upload.ApplyStyleSheetSkin(Me)
        upload.ID = "FileUpload1"
        upload.Width = New Global.System.Web.UI.WebControls.Unit(400.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return upload
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As Global.System.Web.UI.WebControls.ListItem
        Dim item As New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "0"
        item.Text = "连载中"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As Global.System.Web.UI.WebControls.ListItem
        Dim item As New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "1"
        item.Selected = True
        item.Text = "连载完成/无连载"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As Global.System.Web.UI.WebControls.ListItemCollection)
        Dim serialItem As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control7()
        __ctrl.Add(serialItem)
        Dim finishedItem As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control8()
        __ctrl.Add(finishedItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonListSerialState() As Global.System.Web.UI.WebControls.RadioButtonList
        Dim list As New Global.System.Web.UI.WebControls.RadioButtonList()
        Me.RadioButtonListSerialState = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "RadioButtonListSerialState"
        list.RepeatColumns = 3
        list.RepeatLayout = Global.System.Web.UI.WebControls.RepeatLayout.Flow
        Me.__BuildControl__control6(list.Items)
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkProList() As Global.System.Web.UI.WebControls.CheckBoxList
        Dim list As New Global.System.Web.UI.WebControls.CheckBoxList()
        Me.chkProList = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "chkProList"
        list.RepeatLayout = Global.System.Web.UI.WebControls.RepeatLayout.Flow
        list.RepeatDirection = Global.System.Web.UI.WebControls.RepeatDirection.Horizontal
        list.DataTextField = "PropertyName"
        list.DataValueField = "PropertyName"
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As Global.System.Web.UI.WebControls.ListItem
        Dim item As New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "0"
        item.Text = "未审核"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As Global.System.Web.UI.WebControls.ListItem
        Dim item As New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "1"
        item.Selected = True
        item.Text = "已审核"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As Global.System.Web.UI.WebControls.ListItem
        Dim item As New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "2"
        item.Text = "审核不通过"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As Global.System.Web.UI.WebControls.ListItemCollection)
        Dim pendingItem As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control10()
        __ctrl.Add(pendingItem)
        Dim approvedItem As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control11()
        __ctrl.Add(approvedItem)
        Dim rejectedItem As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control12()
        __ctrl.Add(rejectedItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadState() As Global.System.Web.UI.WebControls.RadioButtonList
        Dim list As New Global.System.Web.UI.WebControls.RadioButtonList()
        Me.RadState = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "RadState"
        list.RepeatColumns = 3
        list.RepeatLayout = Global.System.Web.UI.WebControls.RepeatLayout.Flow
        Me.__BuildControl__control9(list.Items)
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Global.Tordevik.Control.Button
        Dim button As New Global.Tordevik.Control.Button()
        Me.btnSave = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnSave"
        button.EnableClientValidate = True
        button.ValidateGroup = "default"
        button.Text = "提 交"
        RemoveHandler button.Click, AddressOf MyBase.btnSave_Click
        AddHandler button.Click, AddressOf MyBase.btnSave_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Global.Tordevik.Control.Button
        Dim button As New Global.Tordevik.Control.Button()
        Me.btnBack = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnBack"
        button.EnableClientValidate = False
        button.Text = "返 回"
        RemoveHandler button.Click, AddressOf MyBase.btnBack_Click
        AddHandler button.Click, AddressOf MyBase.btnBack_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsumSiteSetting() As Global.Tordevik.Control.Validator.ValidatorSummary
        Dim summary As New Global.Tordevik.Control.Validator.ValidatorSummary()
        Me.sumSiteSetting = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "sumSiteSetting"
        Return summary
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim categoryList As Global.System.Web.UI.WebControls.DropDownList = Me.__BuildControlDropDownListCategory()
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(categoryList)
        Dim categoryTip As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControlDropDownListCategoryTip()
        parser.AddParsedSubObject(categoryTip)
        Dim categoryValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer1()
        parser.AddParsedSubObject(categoryValidator)
        Dim bookNameBox As Global.Tordevik.Control.TextBox = Me.__BuildControlTextBoxBookName()
        parser.AddParsedSubObject(bookNameBox)
        Dim bookNameTip As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControlTextBoxBookNameTip()
        parser.AddParsedSubObject(bookNameTip)
        Dim bookNameValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer19()
        parser.AddParsedSubObject(bookNameValidator)
        Dim publisherBox As Global.Tordevik.Control.TextBox = Me.__BuildControlTextBoxPublisher()
        parser.AddParsedSubObject(publisherBox)
        Dim authorBox As Global.Tordevik.Control.TextBox = Me.__BuildControlTextBoxAuthor()
        parser.AddParsedSubObject(authorBox)
        Dim isbnBox As Global.Tordevik.Control.TextBox = Me.__BuildControlTextBoxISBN()
        parser.AddParsedSubObject(isbnBox)
        Dim imageUrlBox As Global.Tordevik.Control.TextBox = Me.__BuildControltxtImgUrl()
        parser.AddParsedSubObject(imageUrlBox)
        Dim imageUpload As Global.System.Web.UI.WebControls.FileUpload = Me.__BuildControlFileUploadImage()
        parser.AddParsedSubObject(imageUpload)
        Dim autoThumbnailsCheck As Global.System.Web.UI.WebControls.CheckBox = Me.__BuildControlCheckBoxAutoReleaseThumbnails()
        parser.AddParsedSubObject(autoThumbnailsCheck)
        Dim thumbnailsBox As Global.Tordevik.Control.TextBox = Me.__BuildControltxtThumbnails()
        parser.AddParsedSubObject(thumbnailsBox)
        Dim thumbnailsUpload As Global.System.Web.UI.WebControls.FileUpload = Me.__BuildControlFileUploadThumbnails()
        parser.AddParsedSubObject(thumbnailsUpload)
        Dim tagBox As Global.Tordevik.Control.TextBox = Me.__BuildControltxtTag()
        parser.AddParsedSubObject(tagBox)
        Dim summaryBox As Global.Tordevik.Control.TextBox = Me.__BuildControlTextBoxSummary()
        parser.AddParsedSubObject(summaryBox)
        Dim catalogueBox As Global.Tordevik.Control.TextBox = Me.__BuildControlTextBoxCatalogue()
        parser.AddParsedSubObject(catalogueBox)
        Dim bookUpload As Global.System.Web.UI.WebControls.FileUpload = Me.__BuildControlFileUpload1()
        parser.AddParsedSubObject(bookUpload)
        Dim serialStateList As Global.System.Web.UI.WebControls.RadioButtonList = Me.__BuildControlRadioButtonListSerialState()
        parser.AddParsedSubObject(serialStateList)
        Dim propertyList As Global.System.Web.UI.WebControls.CheckBoxList = Me.__BuildControlchkProList()
        parser.AddParsedSubObject(propertyList)
        Dim stateList As Global.System.Web.UI.WebControls.RadioButtonList = Me.__BuildControlRadState()
        parser.AddParsedSubObject(stateList)
        Dim saveButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        Dim backButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        Dim validatorSummary As Global.Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsumSiteSetting()
        parser.AddParsedSubObject(validatorSummary)
        __ctrl.SetRenderMethodDelegate(New Global.System.Web.UI.RenderMethod(AddressOf Me.__RenderContent2))
    End Sub

    Private Sub __RenderContent2(ByVal __w As Global.System.Web.UI.HtmlTextWriter, ByVal parameterContainer As Global.System.Web.UI.Control)
        MyBase.WriteUTF8ResourceString(__w, 152137, 285, False)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    书名" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    出版社" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    作者" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "             " & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    ISBN" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(8).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 152422, 539, False)
        parameterContainer.Controls(9).RenderControl(__w)
        __w.Write(vbCrLf & "                        <img id=""txtImgUrlSelect"" alt=""请选择图片。"" src=""../images/s.gif"" class=""readBtn""" & vbCrLf & "                            onclick=""showSelectFileDialog('")
        __w.Write(Me.txtImgUrl.ClientID)
        __w.Write("',okImg)"" />" & vbCrLf & "                    </span><span id=""spanImageUrlUpload"">" & vbCrLf & "                        ")
        parameterContainer.Controls(10).RenderControl(__w)
        __w.Write(vbCrLf & "                    </span>" & vbCrLf & "                    ")
        parameterContainer.Controls(11).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 152961, 866, False)
        __w.Write(Me.CheckBoxAutoReleaseThumbnails.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 153827, 418, True)
        __w.Write(Me.CheckBoxAutoReleaseThumbnails.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 154245, 705, False)
        parameterContainer.Controls(12).RenderControl(__w)
        __w.Write(vbCrLf & "                        <img id=""txtThumbnailsSelect"" alt=""请选择图片。"" src=""../images/s.gif""" & vbCrLf & "                            class=""readBtn"" onclick=""showSelectFileDialog('")
        __w.Write(Me.txtThumbnails.ClientID)
        __w.Write("',okThumbnails)"" />" & vbCrLf & "                    </span><span id=""spanThumbnailsUpload"">" & vbCrLf & "                        ")
        parameterContainer.Controls(13).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 154950, 1426, False)
        parameterContainer.Controls(14).RenderControl(__w)
        __w.Write(vbCrLf & "                    多个关键字以半角逗号分隔" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    简介" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(15).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    目录" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(16).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    电子书下载" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(17).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    连载状态" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(18).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    属性" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(19).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    审核状态" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(20).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
        parameterContainer.Controls(21).RenderControl(__w)
        __w.Write(vbCrLf & "            ")
        parameterContainer.Controls(22).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "        ")
        parameterContainer.Controls(23).RenderControl(__w)
        __w.Write(vbCrLf & "    </div>" & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_ebook_bookadd_aspx)
        __ctrl.Title = ""
        __ctrl.MasterPageFile = "../form.master"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("content", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1179926128
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
