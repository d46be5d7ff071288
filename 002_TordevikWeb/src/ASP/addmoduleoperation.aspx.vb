' Builds the control tree for an admin form page that adds a menu operation item: an operation
' name, an operation code and a multi-line remark, with Submit and Return buttons whose clicks go
' to btnOk_Click and btnReturn_Click on the inherited addmoduleoperation class. The constructor
' fills the shared string resource and file dependency list once. FrameworkInitialize then points
' at that resource, builds the tree and registers the dependencies on every instance.
' __BuildControlTree attaches ../form.master and registers two content templates, whose builders
' create the breadcrumb and the form. Each __BuildControl function creates one control, stores it
' in the matching inherited field and returns it for its parent to add, and both validator
' containers report to the summary with ID sumMenu.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace Global.ASP
Partial Class admin_menu_addmoduleoperation_aspx
    Inherits Tordevik.Web.Manage.Module.addmoduleoperation
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by all instances of this page type; it is set True after the first constructor has
    ''' loaded the string resource and dependency list, so later instances skip that work.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds the page's string resource; FrameworkInitialize hands it to SetStringResourcePointer
    ''' before building controls that read from it.
    ''' </summary>
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Set before anything else so relative paths resolve against ~/admin/Menu; for example,
        ' ../form.master in __BuildControlTree maps to ~/admin/form.master, the second dependency
        ' below.
        MyBase.AppRelativeVirtualPath = "~/admin/Menu/addmoduleoperation.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' VB array bounds are inclusive, so New String(3) gives four slots, indices 0 to 3:
            ' the page itself, two master pages and the footer user control.
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/Menu/addmoduleoperation.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' Wrapped once here and added to each response in FrameworkInitialize, so output
            ' cached for this page is tied to changes in any of the four files.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Casts the request's profile; a profile of any other type makes CType throw
    ''' InvalidCastException.
    ''' </summary>
    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControlnativeA() As HtmlAnchor
        ' Stores the new anchor in the inherited nativeA field before configuring it, so
        ' base-class code reaches this same instance.
        Dim anchor As HtmlAnchor = New HtmlAnchor()
        nativeA = anchor
        anchor.TemplateControl = Me
        ' With href # the middle breadcrumb item stays on the current page.
        anchor.HRef = "#"
        anchor.ID = "nativeA"
        Dim parser As IParserAccessor = anchor
        parser.AddParsedSubObject(New LiteralControl("菜单管理"))
        Return anchor
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal container As Control)
        Dim parser As IParserAccessor = container
        ' The first link sets parent.location, so it navigates the parent window to
        ' ../default.aspx rather than this page's own frame; the anchor and a trailing literal
        ' naming the current page follow in that order.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <a href=""javascript:parent.location='../default.aspx'"">首页</a> &gt; "))
        Dim anchor As HtmlAnchor = __BuildControlnativeA()
        parser.AddParsedSubObject(anchor)
        parser.AddParsedSubObject(New LiteralControl(" &gt; 新增菜单操作项" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtOperationName() As Tordevik.Control.TextBox
        Dim textBox As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        txtOperationName = textBox
        textBox.TemplateControl = Me
        ' The skin is applied before the explicit Width below, so the 250 px width set here
        ' overrides any skin value.
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtOperationName"
        textBox.Width = New Unit(250.0R, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtOperationNameTip() As HtmlGenericControl
        Dim tip As HtmlGenericControl = New HtmlGenericControl("span")
        txtOperationNameTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtOperationNameTip"
        Return tip
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlOperationNameValidator() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = New Tordevik.Control.Validator.InputStringClientValidator()
        ' Only the message is set; unlike the code validator, no LowerBound or UpperBound is
        ' given, so this validator keeps the defaults of InputStringClientValidator.
        validator.ErrorMessage = "操作类型名称不能为空。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlOperationNameValidators(ByVal validators As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControlOperationNameValidator()
        validators.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
        Dim validatorContainer As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer1 = validatorContainer
        validatorContainer.TemplateControl = Me
        validatorContainer.ApplyStyleSheetSkin(Me)
        validatorContainer.ID = "ValidatorContainer1"
        ' ContainerId matches the ID given to the ValidatorSummary in __BuildControlsumMenu; both
        ' validator containers use it, so renaming the summary means changing both.
        validatorContainer.ContainerId = "sumMenu"
        validatorContainer.Nullable = False
        ' The target is resolved by its ID string, so it must stay equal to the ID set in
        ' __BuildControltxtOperationName.
        validatorContainer.ControlToValidate = "txtOperationName"
        __BuildControlOperationNameValidators(validatorContainer.Validators)
        Return validatorContainer
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtOperationCode() As Tordevik.Control.TextBox
        Dim textBox As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        txtOperationCode = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtOperationCode"
        textBox.Width = New Unit(250.0R, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtOperationCodeTip() As HtmlGenericControl
        Dim tip As HtmlGenericControl = New HtmlGenericControl("span")
        txtOperationCodeTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtOperationCodeTip"
        Return tip
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlOperationCodeValidator() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = New Tordevik.Control.Validator.InputStringClientValidator()
        ' Bounds 0 and 500 are set only on the operation code validator; its message still
        ' describes only the empty case.
        validator.LowerBound = 0
        validator.UpperBound = 500
        validator.ErrorMessage = "操作码不能为空。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlOperationCodeValidators(ByVal validators As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControlOperationCodeValidator()
        validators.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer3() As Tordevik.Control.Validator.ValidatorContainer
        Dim validatorContainer As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer3 = validatorContainer
        validatorContainer.TemplateControl = Me
        validatorContainer.ApplyStyleSheetSkin(Me)
        validatorContainer.ID = "ValidatorContainer3"
        validatorContainer.ContainerId = "sumMenu"
        validatorContainer.Nullable = False
        validatorContainer.ControlToValidate = "txtOperationCode"
        __BuildControlOperationCodeValidators(validatorContainer.Validators)
        Return validatorContainer
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtDescription() As System.Web.UI.WebControls.TextBox
        ' The remark field is a plain WebControls TextBox with no validator container on this
        ' page; it is 100 px high, 90 percent wide and multi-line.
        Dim textBox As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
        txtDescription = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtDescription"
        textBox.Height = New Unit(100.0R, UnitType.Pixel)
        textBox.Width = New Unit(90.0R, UnitType.Percentage)
        textBox.TextMode = TextBoxMode.MultiLine
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnOk() As Tordevik.Control.Button
        Dim button As Tordevik.Control.Button = New Tordevik.Control.Button()
        btnOk = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnOk"
        ' Client validation is on for Submit and off for Return; the two button builders otherwise
        ' differ only in ID, text and handler.
        button.EnableClientValidate = True
        button.Text = "提 交"
        ' Removing before adding keeps the inherited btnOk_Click attached to this button only
        ' once.
        RemoveHandler button.Click, AddressOf MyBase.btnOk_Click
        AddHandler button.Click, AddressOf MyBase.btnOk_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnReturn() As Tordevik.Control.Button
        Dim button As Tordevik.Control.Button = New Tordevik.Control.Button()
        btnReturn = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnReturn"
        button.EnableClientValidate = False
        button.Text = "返 回"
        RemoveHandler button.Click, AddressOf MyBase.btnReturn_Click
        AddHandler button.Click, AddressOf MyBase.btnReturn_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlsumMenu() As Tordevik.Control.Validator.ValidatorSummary
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = New Tordevik.Control.Validator.ValidatorSummary()
        ' Built last in the content, so it renders after the buttons; its ID is the ContainerId
        ' that both validator containers point to.
        sumMenu = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "sumMenu"
        Return summary
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal container As Control)
        Dim parser As IParserAccessor = container
        ' The opening markup of the form comes from the string resource at offset 358701 with
        ' length 296, read through the pointer set in FrameworkInitialize; False marks the text as
        ' not ASCII-only.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(358701, 296, False))
        Dim operationName As Tordevik.Control.TextBox = __BuildControltxtOperationName()
        parser.AddParsedSubObject(operationName)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim operationNameTip As HtmlGenericControl = __BuildControltxtOperationNameTip()
        parser.AddParsedSubObject(operationNameTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim nameValidatorContainer As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(nameValidatorContainer)
        ' The literals between controls carry split table markup that closes one row and opens the
        ' next. The order of AddParsedSubObject calls is therefore the render order, and a control
        ' moved between literals lands in a different cell.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr> " & vbCrLf & "            <tr>" & vbCrLf & "                <td>" & vbCrLf & "                    操作码" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim operationCode As Tordevik.Control.TextBox = __BuildControltxtOperationCode()
        parser.AddParsedSubObject(operationCode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim operationCodeTip As HtmlGenericControl = __BuildControltxtOperationCodeTip()
        parser.AddParsedSubObject(operationCodeTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim codeValidatorContainer As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer3()
        parser.AddParsedSubObject(codeValidatorContainer)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "             <tr>" & vbCrLf & "                <td>" & vbCrLf & "                    备注" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim description As System.Web.UI.WebControls.TextBox = __BuildControltxtDescription()
        parser.AddParsedSubObject(description)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                   " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
        Dim okButton As Tordevik.Control.Button = __BuildControlbtnOk()
        parser.AddParsedSubObject(okButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim returnButton As Tordevik.Control.Button = __BuildControlbtnReturn()
        parser.AddParsedSubObject(returnButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        "))
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumMenu()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal page As admin_menu_addmoduleoperation_aspx)
        ' Set during FrameworkInitialize, before PreInit ends, while ASP.NET still accepts a
        ' MasterPageFile change; the relative path resolves against ~/admin/Menu.
        page.MasterPageFile = "../form.master"
        page.Title = "无标题页"
        Me.InitializeCulture()
        ' The keys navigator and content must match ContentPlaceHolder IDs in the master page;
        ' each builder runs when the master instantiates that placeholder, filling it with the
        ' breadcrumb or the form.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = page
        ' Only whitespace literals go directly on the page; with a master page, the visible output
        ' comes from the two content templates.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Must run before __BuildControlTree, because __BuildControlContent2 reads markup from
        ' this resource.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' A fixed value for this page type that ASP.NET uses when checking posted view state;
        ' changing it can make view state rendered before the change fail validation.
        Return -1048794143
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Only forwards to the base implementation, which runs the page life cycle.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
