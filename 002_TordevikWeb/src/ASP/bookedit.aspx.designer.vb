Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Public Class admin_ebook_bookedit_aspx
    Inherits Global.Tordevik.Web.Manage.ebook.bookedit
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/ebook/bookedit.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/ebook/bookedit.aspx"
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
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkBookList() As HyperLink
        Dim ctrl As HyperLink = New HyperLink()
        HyperLinkBookList = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "HyperLinkBookList"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("电子书管理"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(__ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;"))
        Dim bookListLink As HyperLink = __BuildControlHyperLinkBookList()
        parser.AddParsedSubObject(bookListLink)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    &gt; 修改电子书" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListCategory() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        DropDownListCategory = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "DropDownListCategory"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListCategoryTip() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        DropDownListCategoryTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "DropDownListCategoryTip"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Global.Tordevik.Control.Validator.DropDownListClientValidator
        Dim validator As Global.Tordevik.Control.Validator.DropDownListClientValidator = New Global.Tordevik.Control.Validator.DropDownListClientValidator()
        validator.ErrorMessage = "请选择类别。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(__ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.DropDownListClientValidator = __BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Nullable = False
        ctrl.ID = "ValidatorContainer1"
        ctrl.Description = "请选择类别"
        ctrl.ControlToValidate = "DropDownListCategory"
        ctrl.ContainerId = "sumSiteSetting"
        __BuildControl__control2(ctrl.Validators)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxBookName() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        TextBoxBookName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxBookName"
        ctrl.MaxLength = 100
        ctrl.Width = New Unit(400.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxBookNameTip() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        TextBoxBookNameTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "TextBoxBookNameTip"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Global.Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = New Global.Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "书名不能为空。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(__ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control5()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer19() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer19 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Nullable = False
        ctrl.ID = "ValidatorContainer19"
        ctrl.Description = "请填写电子书名称"
        ctrl.ControlToValidate = "TextBoxBookName"
        ctrl.ContainerId = "sumSiteSetting"
        __BuildControl__control4(ctrl.Validators)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxPublisher() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        TextBoxPublisher = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxPublisher"
        ctrl.MaxLength = 100
        ctrl.Width = New Unit(250.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxAuthor() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        TextBoxAuthor = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxAuthor"
        ctrl.MaxLength = 100
        ctrl.Width = New Unit(250.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxISBN() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        TextBoxISBN = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxISBN"
        ctrl.MaxLength = 100
        ctrl.Width = New Unit(250.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtImgUrl() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        txtImgUrl = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtImgUrl"
        ctrl.MaxLength = 500
        ctrl.Text = ""
        ctrl.Width = New Unit(400.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlFileUploadImage() As FileUpload
        Dim ctrl As FileUpload = New FileUpload()
        FileUploadImage = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "FileUploadImage"
        ctrl.Width = New Unit(400.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlCheckBoxAutoReleaseThumbnails() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        CheckBoxAutoReleaseThumbnails = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "CheckBoxAutoReleaseThumbnails"
        ctrl.Checked = True
        ctrl.Text = "自动生成缩略图"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtThumbnails() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        txtThumbnails = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtThumbnails"
        ctrl.MaxLength = 500
        ctrl.Text = ""
        ctrl.Width = New Unit(400.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlFileUploadThumbnails() As FileUpload
        Dim ctrl As FileUpload = New FileUpload()
        FileUploadThumbnails = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "FileUploadThumbnails"
        ctrl.Width = New Unit(400.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtTag() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        txtTag = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtTag"
        ctrl.Text = ""
        ctrl.MaxLength = 100
        ctrl.Width = New Unit(400.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxSummary() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        TextBoxSummary = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxSummary"
        ctrl.TextMode = TextBoxMode.MultiLine
        ctrl.Width = New Unit(97.0R, UnitType.Percentage)
        ctrl.Height = New Unit(100.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCatalogue() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        TextBoxCatalogue = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxCatalogue"
        ctrl.TextMode = TextBoxMode.MultiLine
        ctrl.CssClass = "ckeditor"
        ctrl.Width = New Unit(97.0R, UnitType.Percentage)
        ctrl.Height = New Unit(300.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlFileUpload1() As FileUpload
        Dim ctrl As FileUpload = New FileUpload()
        FileUpload1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "FileUpload1"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkFilePath() As HyperLink
        Dim ctrl As HyperLink = New HyperLink()
        HyperLinkFilePath = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "HyperLinkFilePath"
        ctrl.Target = "_blank"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlButtonDeleteFile() As Button
        Dim ctrl As Button = New Button()
        ButtonDeleteFile = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ButtonDeleteFile"
        ctrl.Text = "删除附件"
        ctrl.OnClientClick = "return window.confirm('确定要删除附件吗？');"
        RemoveHandler ctrl.Click, AddressOf MyBase.ButtonDeleteFile_Click
        AddHandler ctrl.Click, AddressOf MyBase.ButtonDeleteFile_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "0"
        item.Text = "连载中"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "1"
        item.Selected = True
        item.Text = "连载完成/无连载"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(__ctrl As ListItemCollection)
        Dim serialItem As ListItem = __BuildControl__control7()
        __ctrl.Add(serialItem)
        Dim finishedItem As ListItem = __BuildControl__control8()
        __ctrl.Add(finishedItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonListSerialState() As RadioButtonList
        Dim ctrl As RadioButtonList = New RadioButtonList()
        RadioButtonListSerialState = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadioButtonListSerialState"
        ctrl.RepeatColumns = 3
        ctrl.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control6(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkProList() As CheckBoxList
        Dim ctrl As CheckBoxList = New CheckBoxList()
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
    Private Function __BuildControl__control10() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "0"
        item.Text = "未审核"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "1"
        item.Selected = True
        item.Text = "已审核"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "2"
        item.Text = "审核不通过"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(__ctrl As ListItemCollection)
        Dim uncheckedItem As ListItem = __BuildControl__control10()
        __ctrl.Add(uncheckedItem)
        Dim approvedItem As ListItem = __BuildControl__control11()
        __ctrl.Add(approvedItem)
        Dim rejectedItem As ListItem = __BuildControl__control12()
        __ctrl.Add(rejectedItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadState() As RadioButtonList
        Dim ctrl As RadioButtonList = New RadioButtonList()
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
    Private Function __BuildControlbtnSave() As Global.Tordevik.Control.Button
        Dim ctrl As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
        btnSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ctrl.EnableClientValidate = True
        ctrl.ValidateGroup = "default"
        ctrl.Text = "提 交"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnSave_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnSave_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Global.Tordevik.Control.Button
        Dim ctrl As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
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

    <DebuggerNonUserCode()>
    Private Function __BuildControlsumSiteSetting() As Global.Tordevik.Control.Validator.ValidatorSummary
        Dim ctrl As Global.Tordevik.Control.Validator.ValidatorSummary = New Global.Tordevik.Control.Validator.ValidatorSummary()
        sumSiteSetting = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "sumSiteSetting"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(__ctrl As Control)
        Dim categoryList As DropDownList = __BuildControlDropDownListCategory()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(categoryList)
        Dim categoryTip As HtmlGenericControl = __BuildControlDropDownListCategoryTip()
        parser.AddParsedSubObject(categoryTip)
        Dim categoryValidator As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(categoryValidator)
        Dim bookNameBox As Global.Tordevik.Control.TextBox = __BuildControlTextBoxBookName()
        parser.AddParsedSubObject(bookNameBox)
        Dim bookNameTip As HtmlGenericControl = __BuildControlTextBoxBookNameTip()
        parser.AddParsedSubObject(bookNameTip)
        Dim bookNameValidator As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer19()
        parser.AddParsedSubObject(bookNameValidator)
        Dim publisherBox As Global.Tordevik.Control.TextBox = __BuildControlTextBoxPublisher()
        parser.AddParsedSubObject(publisherBox)
        Dim authorBox As Global.Tordevik.Control.TextBox = __BuildControlTextBoxAuthor()
        parser.AddParsedSubObject(authorBox)
        Dim isbnBox As Global.Tordevik.Control.TextBox = __BuildControlTextBoxISBN()
        parser.AddParsedSubObject(isbnBox)
        Dim imageUrlBox As Global.Tordevik.Control.TextBox = __BuildControltxtImgUrl()
        parser.AddParsedSubObject(imageUrlBox)
        Dim imageUpload As FileUpload = __BuildControlFileUploadImage()
        parser.AddParsedSubObject(imageUpload)
        Dim autoThumbnailsBox As CheckBox = __BuildControlCheckBoxAutoReleaseThumbnails()
        parser.AddParsedSubObject(autoThumbnailsBox)
        Dim thumbnailsBox As Global.Tordevik.Control.TextBox = __BuildControltxtThumbnails()
        parser.AddParsedSubObject(thumbnailsBox)
        Dim thumbnailsUpload As FileUpload = __BuildControlFileUploadThumbnails()
        parser.AddParsedSubObject(thumbnailsUpload)
        Dim tagBox As Global.Tordevik.Control.TextBox = __BuildControltxtTag()
        parser.AddParsedSubObject(tagBox)
        Dim summaryBox As Global.Tordevik.Control.TextBox = __BuildControlTextBoxSummary()
        parser.AddParsedSubObject(summaryBox)
        Dim catalogueBox As Global.Tordevik.Control.TextBox = __BuildControlTextBoxCatalogue()
        parser.AddParsedSubObject(catalogueBox)
        Dim fileUpload As FileUpload = __BuildControlFileUpload1()
        parser.AddParsedSubObject(fileUpload)
        Dim filePathLink As HyperLink = __BuildControlHyperLinkFilePath()
        parser.AddParsedSubObject(filePathLink)
        Dim deleteFileButton As Button = __BuildControlButtonDeleteFile()
        parser.AddParsedSubObject(deleteFileButton)
        Dim serialStateList As RadioButtonList = __BuildControlRadioButtonListSerialState()
        parser.AddParsedSubObject(serialStateList)
        Dim propertyList As CheckBoxList = __BuildControlchkProList()
        parser.AddParsedSubObject(propertyList)
        Dim stateList As RadioButtonList = __BuildControlRadState()
        parser.AddParsedSubObject(stateList)
        Dim saveButton As Global.Tordevik.Control.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        Dim backButton As Global.Tordevik.Control.Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumSiteSetting()
        parser.AddParsedSubObject(summary)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent2))
    End Sub

    Private Sub __RenderContent2(__w As HtmlTextWriter, parameterContainer As Control)
        MyBase.WriteUTF8ResourceString(__w, 147898, 285, False)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                     ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    书名" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "               " & vbCrLf & "           " & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    出版社" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "             <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    作者" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "           <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    ISBN" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(8).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 148183, 540, False)
        parameterContainer.Controls(9).RenderControl(__w)
        __w.Write(vbCrLf & "                        <img id=""txtImgUrlSelect"" alt=""请选择图片。"" src=""../images/s.gif"" class=""readBtn""" & vbCrLf & "                            onclick=""showSelectFileDialog('")
        __w.Write(txtImgUrl.ClientID)
        __w.Write("',okImg)"" />" & vbCrLf & "                    </span><span id=""spanImageUrlUpload"">" & vbCrLf & "                        ")
        parameterContainer.Controls(10).RenderControl(__w)
        __w.Write(vbCrLf & "                    </span>" & vbCrLf & "                    ")
        parameterContainer.Controls(11).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 148723, 866, False)
        __w.Write(CheckBoxAutoReleaseThumbnails.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 149589, 418, True)
        __w.Write(CheckBoxAutoReleaseThumbnails.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 150007, 706, False)
        parameterContainer.Controls(12).RenderControl(__w)
        __w.Write(vbCrLf & "                        <img id=""txtThumbnailsSelect"" alt=""请选择图片。"" src=""../images/s.gif""" & vbCrLf & "                            class=""readBtn"" onclick=""showSelectFileDialog('")
        __w.Write(txtThumbnails.ClientID)
        __w.Write("',okThumbnails)"" />" & vbCrLf & "                    </span><span id=""spanThumbnailsUpload"">" & vbCrLf & "                        ")
        parameterContainer.Controls(13).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 150713, 1424, False)
        parameterContainer.Controls(14).RenderControl(__w)
        __w.Write(vbCrLf & "                    多个关键字以半角逗号分隔" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    简介" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(15).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "             <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    目录" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(16).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    电子书下载" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(17).RenderControl(__w)
        parameterContainer.Controls(18).RenderControl(__w)
        __w.Write(" " & vbCrLf & "                    ")
        parameterContainer.Controls(19).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    连载状态" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(20).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    属性" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(21).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    审核状态" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(22).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
        parameterContainer.Controls(23).RenderControl(__w)
        __w.Write(vbCrLf & "            ")
        parameterContainer.Controls(24).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "        ")
        parameterContainer.Controls(25).RenderControl(__w)
        __w.Write(vbCrLf & "    </div>" & vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(__ctrl As admin_ebook_bookedit_aspx)
        __ctrl.Title = ""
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
        Return 1118064349
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
