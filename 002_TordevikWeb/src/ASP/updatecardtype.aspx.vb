' Builds the page that edits a point card type. The constructor records the page path and, on the
' first construction in the application domain only, fills three shared fields with the page's
' string resource and its list of file dependencies. FrameworkInitialize then points the page at
' that resource, builds the control tree and registers those dependencies, in that order. The tree
' picks the master page and fills two content templates: a breadcrumb, and a form with a required
' name box, a description box, save and back buttons and a validation summary. Each builder stores
' its control in a field of the base class, whose click handlers read them.
Imports Tordevik.Web
Imports Tordevik.Control
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
''' <summary>
''' IRequiresSessionState makes session state available to the base class's handlers while this page
''' runs.
''' </summary>
Public Class admin_pointcard_updatecardtype_aspx
    Inherits Tordevik.Web.Manage.PointCard.updatecardtype
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' These fields are shared by every instance. The flag turns true only after the first
    ''' constructor has filled the other two, so later requests reuse them instead of reading the
    ''' resource again.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' Set on every instance, whether or not the shared fields are already filled.
        MyBase.AppRelativeVirtualPath = "~/admin/PointCard/updatecardtype.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' A VB bound of 3 gives four slots, 0 to 3, one per listed file. Adding a file means
            ' raising the bound as well.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/PointCard/updatecardtype.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' CType throws InvalidCastException if the context's profile is not a DefaultProfile.
    ''' </summary>
    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Shadows ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The &gt; entities are written as they stand. The relative links resolve against the
        ' page's folder, so cardlist.aspx means ~/admin/PointCard/cardlist.aspx.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;<a href=""cardlist.aspx"">点卡管理</a> &gt; <a href=""cardtypelist.aspx"">" & vbCrLf & "        点卡类型管理</a> &gt; 修改点卡类型" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtName() As Tordevik.Control.TextBox
        Dim textBox As New Tordevik.Control.TextBox()
        ' The base class's txtName field is set before configuration, so handlers see this same
        ' instance.
        txtName = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtName"
        ' Limits browser input to 50 characters.
        textBox.MaxLength = 50
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtNameTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        txtNameTip = span
        span.TemplateControl = Me
        span.ID = "txtNameTip"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        ' The message reads "Type name cannot be empty." This is the only validator on the name
        ' box.
        validator.ErrorMessage = "类型名称不能为空。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim inputValidator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control3()
        __ctrl.Add(inputValidator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer1 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        ' Nullable False marks the field as required.
        container.Nullable = False
        container.ID = "ValidatorContainer1"
        ' ControlToValidate and ContainerId are matched by string. They must equal the IDs set in
        ' __BuildControltxtName ("txtName") and __BuildControlsumSiteSetting ("sumSiteSetting").
        ' Renaming either ID without changing these breaks the link.
        container.ControlToValidate = "txtName"
        container.ContainerId = "sumSiteSetting"
        __BuildControl__control2(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtTips() As Tordevik.Control.TextBox
        Dim textBox As New Tordevik.Control.TextBox()
        txtTips = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtTips"
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDiv1() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Div1 = span
        span.TemplateControl = Me
        span.ID = "Div1"
        ' Despite its ID, Div1 is a span. It carries class msgNormal and a fixed hint asking for
        ' the type description.
        CType(span, IAttributeAccessor).SetAttribute("class", "msgNormal")
        Dim parser As IParserAccessor = span
        parser.AddParsedSubObject(New LiteralControl("请填写类型说明。 "))
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Tordevik.Control.Button
        Dim button As New Tordevik.Control.Button()
        btnSave = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnSave"
        button.EnableClientValidate = True
        button.Text = "提 交"
        ' Removing the handler before adding it leaves exactly one subscription, even if the
        ' handler was already attached.
        RemoveHandler button.Click, AddressOf MyBase.btnSave_Click
        AddHandler button.Click, AddressOf MyBase.btnSave_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Tordevik.Control.Button
        Dim button As New Tordevik.Control.Button()
        btnBack = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnBack"
        ' Client validation is off, so Back still works when the required name is empty.
        button.EnableClientValidate = False
        button.Text = "返 回"
        RemoveHandler button.Click, AddressOf MyBase.btnBack_Click
        AddHandler button.Click, AddressOf MyBase.btnBack_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsumSiteSetting() As Tordevik.Control.Validator.ValidatorSummary
        Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
        sumSiteSetting = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "sumSiteSetting"
        Return summary
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The markup before the name box is read from the page's string resource. This only works
        ' after FrameworkInitialize has set the resource pointer.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(573499, 286, False))
        ' Controls are added in render order. Moving an AddParsedSubObject call moves that control
        ' in the output.
        Dim nameBox As Tordevik.Control.TextBox = __BuildControltxtName()
        parser.AddParsedSubObject(nameBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim nameTip As HtmlGenericControl = __BuildControltxtNameTip()
        parser.AddParsedSubObject(nameTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim container As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(container)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""20%"" class=""textright"">" & vbCrLf & "                    说明：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim tipsBox As Tordevik.Control.TextBox = __BuildControltxtTips()
        parser.AddParsedSubObject(tipsBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim tipsNote As HtmlGenericControl = __BuildControlDiv1()
        parser.AddParsedSubObject(tipsNote)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
        Dim saveButton As Tordevik.Control.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumSiteSetting()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_pointcard_updatecardtype_aspx)
        ' The path is relative to ~/admin/PointCard/, so it resolves to ~/admin/form.master, the
        ' same file listed in the dependencies.
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        ' The keys "navigator" and "content" are matched against the master page's content
        ' placeholder IDs.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' The pointer must be set before __BuildControlTree, because the content builders read
        ' literals from this resource.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        ' Registers the four files collected in the constructor. A change to any of them
        ' invalidates the page.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 155424617
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Only forwards the request to the base page.
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
