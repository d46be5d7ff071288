' Builds the article edit page of the e-book admin area. It has a breadcrumb in the navigator
' region and, in the content region, an edit form with title and content text boxes, a
' required-title validator, save and back buttons and a validation summary. The constructor loads
' the shared string resource and the file dependency list once. FrameworkInitialize then points
' the base class at that resource, builds the tree and attaches the dependencies for each
' instance. Each builder stores its new control in the inherited field of the same name, so the
' base class's click handlers work on these same instances.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Public Class admin_ebook_articleedit_aspx
    Inherits Tordevik.Web.Manage.ebook.articleedit
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by all instances of the page. It becomes true once the first constructor has filled
    ''' the two shared fields below, so later instances skip re-reading them.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' String resource read once in the constructor and handed to the base class in
    ''' FrameworkInitialize; the resource-based literal in the content template reads from it.
    ''' </summary>
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/ebook/articleedit.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' Upper bound 3 gives four slots, indices 0 to 3: the page itself, the two master
            ' pages and the footer user control. Adding a dependency needs the bound raised as
            ' well.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/ebook/articleedit.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' Wrapped once here and reused by every later instance through
            ' AddWrappedFileDependencies.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            ' CType throws InvalidCastException when the context profile is some other type.
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkChapterList() As HyperLink
        Dim ctrl As New HyperLink()
        ' The field is assigned before any property is set, so it already holds the exact control
        ' that goes into the tree.
        HyperLinkChapterList = ctrl
        ctrl.TemplateControl = Me
        ' Applies the page theme's skin for HyperLink; the Literal builder below makes no such
        ' call.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "HyperLinkChapterList"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteralChapterTitle() As Literal
        Dim ctrl As New Literal()
        LiteralChapterTitle = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "LiteralChapterTitle"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' Children render in the order they are added: static text, the chapter list link, a
        ' separator, the chapter title, then the trailing label. Nothing here sets the link's text
        ' or URL or the title's text.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;<a href=""booklist.aspx"">电子书管理</a>&gt;"))
        Dim chapterListLink As HyperLink = __BuildControlHyperLinkChapterList()
        parser.AddParsedSubObject(chapterListLink)
        parser.AddParsedSubObject(New LiteralControl(" &gt;"))
        Dim chapterTitleLiteral As Literal = __BuildControlLiteralChapterTitle()
        parser.AddParsedSubObject(chapterTitleLiteral)
        parser.AddParsedSubObject(New LiteralControl("&gt;修改文章" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxTitle() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        TextBoxTitle = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxTitle"
        ' Limits input to 100 characters on the rendered text box; the 400-pixel width is fixed
        ' whatever the container size.
        ctrl.MaxLength = 100
        ctrl.Width = New Unit(400.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxTitleTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        TextBoxTitleTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "TextBoxTitleTip"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        ' The message for an empty title; this validator reaches ValidatorContainer19 through
        ' __BuildControl__control2.
        validator.ErrorMessage = "章节名称不能为空。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        ' Adds exactly one validator to the collection it is given, which is the container's own
        ' Validators collection.
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control3()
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
        ctrl.Description = "请填写章节名称"
        ' Both links are plain ID strings. "TextBoxTitle" must match the ID set in
        ' __BuildControlTextBoxTitle, and "sumSiteSetting" must match the ID set in
        ' __BuildControlsumSiteSetting, so renaming either control means editing these strings
        ' too.
        ctrl.ControlToValidate = "TextBoxTitle"
        ctrl.ContainerId = "sumSiteSetting"
        __BuildControl__control2(ctrl.Validators)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxContent() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        TextBoxContent = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxContent"
        ' Width is relative (97% of the container) while height is a fixed 350 pixels; MultiLine
        ' renders it as a text area.
        ctrl.Width = New Unit(97.0, UnitType.Percentage)
        ctrl.TextMode = TextBoxMode.MultiLine
        ctrl.Height = New Unit(350.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Tordevik.Control.Button
        Dim ctrl As New Tordevik.Control.Button()
        btnSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ' Client validation is on and tied to the "default" group for saving; btnBack below has it
        ' switched off.
        ctrl.EnableClientValidate = True
        ctrl.ValidateGroup = "default"
        ctrl.Text = "提 交"
        ' Removing before adding leaves exactly one subscription of btnSave_Click, even if this
        ' builder runs again on the same instance, so one click raises the handler once.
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
        RemoveHandler ctrl.Click, AddressOf MyBase.btnBack_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnBack_Click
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
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The opening markup comes from the string resource by offset and length, so the pointer
        ' set in FrameworkInitialize must already be in place when this template runs.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(146714, 299, False))
        Dim titleBox As Tordevik.Control.TextBox = __BuildControlTextBoxTitle()
        parser.AddParsedSubObject(titleBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim titleTip As HtmlGenericControl = __BuildControlTextBoxTitleTip()
        parser.AddParsedSubObject(titleTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim titleValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer19()
        parser.AddParsedSubObject(titleValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "             <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    内容" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim contentBox As Tordevik.Control.TextBox = __BuildControlTextBoxContent()
        parser.AddParsedSubObject(contentBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                   " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
        Dim saveButton As Tordevik.Control.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        "))
        ' The summary is added last, after the buttons; validators find it by the ID
        ' "sumSiteSetting", not by its position.
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumSiteSetting()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_ebook_articleedit_aspx)
        __ctrl.Title = ""
        ' Resolved against this page's folder, giving ~/admin/form.master, which is also listed in
        ' the constructor's dependencies.
        __ctrl.MasterPageFile = "../form.master"
        Me.InitializeCulture()
        ' The two keys must match content placeholder IDs in the master page. The builders are
        ' stored as delegates and run when the master instantiates the templates, not here.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        ' Only line breaks sit outside the content regions, since a page using a master page may
        ' hold nothing but content controls and whitespace at top level.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Set before the tree is built so resource-based literals have a resource to read from.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        ' Attaches the four-path list wrapped once in the constructor and shared by every
        ' instance.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1937087416
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
