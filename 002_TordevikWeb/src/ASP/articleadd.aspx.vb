' Builds the admin page for adding an article under a chapter, on top of its base page class,
' using the form master page and two content templates. The first constructed instance loads a
' string resource and a dependency list into shared fields. FrameworkInitialize consumes these
' after the base setup: it sets the resource pointer, builds the control tree and registers the
' dependencies. The "navigator" template holds a breadcrumb with a chapter hyperlink and a
' chapter-title literal that the base class can reach through inherited fields. The "content"
' template holds a required, width-limited title box, a large multi-line content box, save and
' back buttons bound to base-class handlers, and a validation summary.
Imports Tordevik.Web
Namespace Global.ASP
    Public Class admin_ebook_articleadd_aspx
        Inherits Tordevik.Web.Manage.ebook.articleadd
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across all instances; filled once by the first constructor and read by every
        ''' later FrameworkInitialize call.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/ebook/articleadd.aspx"
            ' Later instances skip this block once __initialized is True. Only the first instance
            ' reads the resource and builds the four-entry dependency list.
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/admin/ebook/articleadd.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                ' CType raises InvalidCastException when the context's profile is not a
                ' DefaultProfile.
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControlHyperLinkChapterList() As System.Web.UI.WebControls.HyperLink
            ' No URL or text is set here, so whatever the link shows comes from code outside this
            ' builder acting on the inherited HyperLinkChapterList field.
            Dim ctrl As System.Web.UI.WebControls.HyperLink = New System.Web.UI.WebControls.HyperLink()
            HyperLinkChapterList = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "HyperLinkChapterList"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLiteralChapterTitle() As System.Web.UI.WebControls.Literal
            Dim ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
            ' Left empty here; the chapter title shown in the breadcrumb is whatever is later
            ' assigned to the inherited LiteralChapterTitle field.
            LiteralChapterTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "LiteralChapterTitle"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    ��ҳ &gt;<a href=""booklist.aspx"">���������</a>&gt;"))
            Dim chapterListLink As System.Web.UI.WebControls.HyperLink = __BuildControlHyperLinkChapterList()
            parser.AddParsedSubObject(chapterListLink)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(" &gt;"))
            Dim chapterTitle As System.Web.UI.WebControls.Literal = __BuildControlLiteralChapterTitle()
            parser.AddParsedSubObject(chapterTitle)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("&gt;�������" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxTitle() As Tordevik.Control.TextBox
            ' Caps the title at 100 characters and fixes the box at 400 pixels wide.
            Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
            TextBoxTitle = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "TextBoxTitle"
            ctrl.MaxLength = 100
            ctrl.Width = New System.Web.UI.WebControls.Unit(400.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxTitleTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            TextBoxTitleTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "TextBoxTitleTip"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
            ' This validator only runs as a member of ValidatorContainer19's Validators
            ' collection, which is where __BuildControl__control2 places it.
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = New Tordevik.Control.Validator.InputStringClientValidator()
            validator.ErrorMessage = "�½����Ʋ���Ϊ�ա�"
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control3()
            __ctrl.Add(validator)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer19() As Tordevik.Control.Validator.ValidatorContainer
            Dim ctrl As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
            ' Assigned to the inherited field first, so base-class code and the control tree share
            ' one instance.
            ValidatorContainer19 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ' Nullable False rejects an empty title. ControlToValidate "TextBoxTitle" must match
            ' the ID set in __BuildControlTextBoxTitle, and ContainerId "sumSiteSetting" must
            ' match the summary's ID, or the messages have nowhere to appear.
            ctrl.Nullable = False
            ctrl.ID = "ValidatorContainer19"
            ctrl.Description = "����д�½�����"
            ctrl.ControlToValidate = "TextBoxTitle"
            ctrl.ContainerId = "sumSiteSetting"
            __BuildControl__control2(ctrl.Validators)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTextBoxContent() As Tordevik.Control.TextBox
            ' The article body box takes 97% of the cell width and is fixed at 350 pixels high.
            ' MultiLine mode lets it hold paragraph text, and no MaxLength is set.
            Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
            TextBoxContent = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "TextBoxContent"
            ctrl.Width = New System.Web.UI.WebControls.Unit(97.0R, System.Web.UI.WebControls.UnitType.Percentage)
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
            ctrl.Height = New System.Web.UI.WebControls.Unit(350.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Tordevik.Control.Button
            Dim ctrl As Tordevik.Control.Button = New Tordevik.Control.Button()
            btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ' Save runs client validation for the "default" group. Back turns validation off so
            ' the user can leave with an empty title.
            ctrl.EnableClientValidate = True
            ctrl.ValidateGroup = "default"
            ctrl.Text = "�� ��"
            ' The remove-then-add pair guarantees one subscription of btnSave_Click per button
            ' instance.
            RemoveHandler ctrl.Click, AddressOf MyBase.btnSave_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnSave_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnBack() As Tordevik.Control.Button
            Dim ctrl As Tordevik.Control.Button = New Tordevik.Control.Button()
            btnBack = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnBack"
            ctrl.EnableClientValidate = False
            ctrl.Text = "�� ��"
            ' Same single-subscription pattern for btnBack_Click.
            RemoveHandler ctrl.Click, AddressOf MyBase.btnBack_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnBack_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlsumSiteSetting() As Tordevik.Control.Validator.ValidatorSummary
            Dim ctrl As Tordevik.Control.Validator.ValidatorSummary = New Tordevik.Control.Validator.ValidatorSummary()
            sumSiteSetting = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "sumSiteSetting"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Starts the content with static markup from the string resource. This depends on
            ' SetStringResourcePointer having run in FrameworkInitialize first.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(147303, 305, False))
            Dim titleTextBox As Tordevik.Control.TextBox = __BuildControlTextBoxTitle()
            parser.AddParsedSubObject(titleTextBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim titleTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControlTextBoxTitleTip()
            parser.AddParsedSubObject(titleTip)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim titleValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer19()
            parser.AddParsedSubObject(titleValidator)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "             <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    ����" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim contentTextBox As Tordevik.Control.TextBox = __BuildControlTextBoxContent()
            parser.AddParsedSubObject(contentTextBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                   " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
            Dim saveButton As Tordevik.Control.Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
            Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
            parser.AddParsedSubObject(backButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        "))
            Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumSiteSetting()
            parser.AddParsedSubObject(summary)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    </div>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_ebook_articleadd_aspx)
            ' Sets the page title to an empty string during tree building.
            __ctrl.Title = ""
            ' The path is relative to ~/admin/ebook/, so it resolves to ~/admin/form.master,
            ' matching the constructor's second dependency.
            __ctrl.MasterPageFile = "../form.master"
            Me.InitializeCulture()
            ' The template keys must match the placeholder IDs in the master page.
            MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Order matters: the base setup comes first, then the resource pointer that the
            ' content template's literal reads, then the tree, then the dependencies loaded by the
            ' first constructor.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed constant for this page type.
            Return 1937087416
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext) Implements System.Web.IHttpHandler.ProcessRequest
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
