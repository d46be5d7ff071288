' Builds the server-side control tree for the admin page at ~/admin/News/addnewsproperties.aspx,
' which adds a news property, on top of the addnewsproperties base class that handles the button
' clicks. The constructor loads shared resources once. FrameworkInitialize then sets the master
' page, registers two content templates (a breadcrumb for the "navigator" placeholder and the form
' for "content") and records file dependencies. The form template calls one builder per server
' control, each storing its control in the matching field, and interleaves them with literal
' markup, so the order of AddParsedSubObject calls is the order of output. The name text box is
' tied by ID to a validator container whose messages go to the summary control sumSiteSetting.
Imports Tordevik.Web
Imports Tordevik.Web.Manage.News
Namespace Global.ASP
Public Class admin_news_addnewsproperties_aspx
    Inherits Tordevik.Web.Manage.News.addnewsproperties
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared across all instances: the first page constructed fills __stringResource and
    ''' __fileDependencies and sets this flag, so later instances skip the resource read and the
    ''' dependency wrapping.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/News/addnewsproperties.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' VB array bounds are inclusive, so dependencies(3) holds four paths: the page, two
            ' master files and the footer user control.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/News/addnewsproperties.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            ' Set only after both shared fields are assigned, so an instance that sees True finds
            ' them filled.
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            ' The cast assumes the request's profile object is a DefaultProfile.
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Breadcrumb for the navigator placeholder: home, then a link to newspropertieslist.aspx
        ' (property management), then "add property"; &gt; is the escaped > character.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt;<a href=""newspropertieslist.aspx"">属性管理</a>" & vbCrLf & "    &gt; 新增属性" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtName() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        Me.txtName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtName"
        ctrl.MaxLength = 50
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtNameTip() As System.Web.UI.HtmlControls.HtmlGenericControl
        ' Empty span with ID txtNameTip, placed right after the name box; it gets no content here.
        Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        Me.txtNameTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtNameTip"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
        ' The only rule attached to the name field; its message says the property name must not be
        ' empty and may use Chinese or English characters.
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "属性名称不能为空，中英文字符均可。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        ' Fills the Validators collection that __BuildControlValidatorContainer1 passes in.
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
        ' Links validation to the name box through the string ID "txtName" and sends messages to
        ' the control whose ID is "sumSiteSetting", so renaming either control means changing
        ' these strings too. Nullable is False here, which agrees with the message that the name
        ' cannot be empty.
        Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Nullable = False
        ctrl.ID = "ValidatorContainer1"
        ctrl.ControlToValidate = "txtName"
        ctrl.ContainerId = "sumSiteSetting"
        __BuildControl__control2(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtTips() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        Me.txtTips = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtTips"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Tordevik.Control.Button
        ' Submit button: EnableClientValidate is True here and False on btnBack, and Click goes to
        ' btnSave_Click in the base class. RemoveHandler before AddHandler leaves exactly one
        ' subscription even if the handler was already attached.
        Dim ctrl As New Tordevik.Control.Button()
        Me.btnSave = ctrl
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
    Private Function __BuildControlbtnBack() As Tordevik.Control.Button
        ' Back button: EnableClientValidate is False, and Click goes to btnBack_Click in the base
        ' class, wired the same once-only way as the save button.
        Dim ctrl As New Tordevik.Control.Button()
        Me.btnBack = ctrl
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
    Private Function __BuildControlsumSiteSetting() As Tordevik.Control.Validator.ValidatorSummary
        ' Summary control whose ID, sumSiteSetting, is the ContainerId of ValidatorContainer1; it
        ' is added last in the content template, after the buttons.
        Dim ctrl As New Tordevik.Control.Validator.ValidatorSummary()
        Me.sumSiteSetting = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "sumSiteSetting"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Builds the "content" placeholder. Static markup comes from the string resource and from
        ' LiteralControls, with server controls added between them in document order, so moving a
        ' builder call moves that control in the HTML. The leading markup is read from the string
        ' resource, so SetStringResourcePointer must already have run.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(73828, 286, False))
        Dim nameBox As Tordevik.Control.TextBox = __BuildControltxtName()
        parser.AddParsedSubObject(nameBox)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim nameTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtNameTip()
        parser.AddParsedSubObject(nameTip)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim nameValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(nameValidator)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""20%"" class=""textright"">" & vbCrLf & "                    说明：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim tipsBox As Tordevik.Control.TextBox = __BuildControltxtTips()
        parser.AddParsedSubObject(tipsBox)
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

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_news_addnewsproperties_aspx)
        ' Relative to ~/admin/News/, "../form.master" resolves to ~/admin/form.master, the second
        ' entry in the dependency list.
        __ctrl.MasterPageFile = "../form.master"
        Me.InitializeCulture()
        ' Templates are only registered here; each builder runs when the master page instantiates
        ' its navigator and content placeholders.
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' The page's own text outside the content regions: two line breaks.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' Order matters: the resource pointer must be set before __BuildControlTree so
        ' resource-based literals can read it, and the shared dependencies are added once the tree
        ' exists.
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1629964475
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Delegates the whole request to the base page.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
