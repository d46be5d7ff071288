' Builds the admin page for adding a property, on top of its base page class, from a form master
' page and two content templates. The constructor runs once per type to load the shared string
' resource and the list of files the page depends on. FrameworkInitialize then points the page at
' that resource, builds the control tree and registers the dependencies. The control tree is a
' breadcrumb in the "navigator" slot and a form in the "content" slot. The form has a name box
' checked on the client, a free-text tips box, save and back buttons wired to base-class handlers,
' and a validation summary.
Imports Tordevik.Web
Namespace Global.ASP
    Public Class admin_ebook_addproperties_aspx
        Inherits Tordevik.Web.Manage.ebook.addproperties
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance of the page type: only the first constructed instance fills
        ''' __stringResource and __fileDependencies, and later instances reuse them.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/ebook/addproperties.aspx"
            ' Only the first instance reads the resource and builds the dependency list; later
            ' constructors skip this block once __initialized is True.
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' New String(3) allocates four slots, indices 0 to 3. They hold the page itself,
                ' both master pages in its chain and the footer user control.
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/admin/ebook/addproperties.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                ' CType throws InvalidCastException if the context's profile is not a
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
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            ' Fills the "navigator" placeholder with one static breadcrumb, whose middle link goes
            ' to propertieslist.aspx.
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt;<a href=""propertieslist.aspx"">属性管理</a>" & vbCrLf & "    &gt; 新增属性" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtName() As Tordevik.Control.TextBox
            Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
            ' The new control is stored in the inherited txtName field before it is configured, so
            ' base-class code sees the same instance that is placed in the tree.
            txtName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtName"
            ' Caps the property name at 50 characters.
            ctrl.MaxLength = 50
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtNameTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            txtNameTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtNameTip"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
            ' The validator is not placed in the control tree itself; it only takes effect through
            ' __BuildControl__control2, which adds it to the container's Validators.
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = New Tordevik.Control.Validator.InputStringClientValidator()
            validator.ErrorMessage = "属性名称不能为空，中英文字符均可。"
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control3()
            __ctrl.Add(validator)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
            Dim ctrl As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ' ControlToValidate must equal the ID given in __BuildControltxtName ("txtName"), and
            ' ContainerId must equal the summary's ID ("sumSiteSetting"). Renaming either control
            ' without updating these strings breaks the link. Nullable False makes an empty name a
            ' failure.
            ctrl.Nullable = False
            ctrl.ID = "ValidatorContainer1"
            ctrl.ControlToValidate = "txtName"
            ctrl.ContainerId = "sumSiteSetting"
            __BuildControl__control2(ctrl.Validators)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtTips() As Tordevik.Control.TextBox
            Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
            txtTips = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtTips"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Tordevik.Control.Button
            Dim ctrl As Tordevik.Control.Button = New Tordevik.Control.Button()
            btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ' Only Save asks for client validation; Back has it off, so leaving the page is not
            ' blocked by an empty name.
            ctrl.EnableClientValidate = True
            ctrl.Text = "提 交"
            ' Removing the handler before adding it keeps btnSave_Click subscribed exactly once,
            ' even if this builder runs more than once on the same control.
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
            ctrl.Text = "返 回"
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
            ' Opens the form with a block of static markup taken from the string resource loaded
            ' in the constructor. This only works after SetStringResourcePointer has run.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(138216, 286, False))
            Dim nameTextBox As Tordevik.Control.TextBox = __BuildControltxtName()
            parser.AddParsedSubObject(nameTextBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim nameTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtNameTip()
            parser.AddParsedSubObject(nameTip)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim nameValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
            parser.AddParsedSubObject(nameValidator)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""20%"" class=""textright"">" & vbCrLf & "                    说明：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim tipsTextBox As Tordevik.Control.TextBox = __BuildControltxtTips()
            parser.AddParsedSubObject(tipsTextBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
            Dim saveButton As Tordevik.Control.Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            "))
            Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
            parser.AddParsedSubObject(backButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
            Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumSiteSetting()
            parser.AddParsedSubObject(summary)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_ebook_addproperties_aspx)
            ' The master page path is relative to the page's folder, so "../form.master" resolves
            ' to ~/admin/form.master, the second dependency listed in the constructor.
            __ctrl.MasterPageFile = "../form.master"
            Me.InitializeCulture()
            ' The keys "navigator" and "content" name the placeholders in the master page that
            ' receive these templates.
            MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Only line-break literals are added directly to the page; all visible content comes
            ' through the two templates.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The resource pointer is set before the tree is built because __BuildControlContent2
            ' reads a resource-based literal. The dependencies are added after the tree is built.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed constant for this page type.
            Return 1629964475
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext) Implements System.Web.IHttpHandler.ProcessRequest
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
