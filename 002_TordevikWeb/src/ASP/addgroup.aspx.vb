' Builds the admin page for adding a comment vote group: a breadcrumb, a single name text box
' checked by a length validator, submit and back buttons, and a validation summary, all placed
' inside the master page "../form.master". The constructor fills three shared fields on the first
' instance only, reading the string resource and wrapping the list of four file dependencies.
' FrameworkInitialize must then run on each instance: it points the base class at that resource,
' builds the control tree and attaches the dependencies. The two content build methods are passed
' as template delegates, so they run when the master page instantiates its placeholders, not while
' the tree is being built.
Imports Tordevik.Web
Imports Tordevik.Web.Manage.Comment.addgroup
Imports System.Web.SessionState

Namespace Global.ASP
''' <summary>
''' Page for ~/admin/Comment/addgroup.aspx: one name box, its validator container, and submit and
''' back buttons. btnOk_Click and btnBack_Click come from the base class addgroup.
''' </summary>
Public Class admin_comment_addgroup_aspx
    Inherits Tordevik.Web.Manage.Comment.addgroup
    Implements IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared across every instance in the application domain; once it is True, later constructors
    ''' reuse __stringResource and __fileDependencies without rebuilding them.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' FrameworkInitialize hands this to SetStringResourcePointer with offset 0, and
    ''' CreateResourceBasedLiteralControl later reads its markup chunks from it by offset and
    ''' length.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Filled once in the constructor and added to each instance in FrameworkInitialize through
    ''' AddWrappedFileDependencies.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Set on every instance, outside the one-time block, because it is per-instance state.
        MyBase.AppRelativeVirtualPath = "~/admin/Comment/addgroup.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' Four slots, 0 to 3: the page, form.master, main.Master and the footer control.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Comment/addgroup.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' The array is wrapped here once, so FrameworkInitialize can attach the same wrapped
            ' object to each request's instance.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' CType throws InvalidCastException if the context's profile is some other type than
    ''' DefaultProfile.
    ''' </summary>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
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
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Fills the "navigator" placeholder with a breadcrumb whose middle link leads to
        ' votegrouplist.aspx.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; <a href=""votegrouplist.aspx"">评论投票组</a> &gt; 新增评论投票组" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtGroupName() As System.Web.UI.WebControls.TextBox
        Dim textBox As New System.Web.UI.WebControls.TextBox()
        ' The field is assigned before the box is configured, so base-class code such as
        ' btnOk_Click reads this same instance.
        Me.txtGroupName = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtGroupName"
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        ' The message is shown when the input fails the Regex below.
        validator.ErrorMessage = "名称不能为空"
        ' The pattern describes 1 to 50 characters, none of them line breaks. The lower bound of 1
        ' is the empty case the error message names.
        validator.Regex = ".{1,50}"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        ' Builds the single string validator and adds it to the collection passed in, which is the
        ' container's Validators.
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer1 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer1"
        ' "summary1" must equal the ValidatorSummary ID set in __BuildControlsummary1.
        container.ContainerId = "summary1"
        container.Nullable = False
        ' This must equal the TextBox ID set in __BuildControltxtGroupName.
        container.ControlToValidate = "txtGroupName"
        ' The validators are added only after ControlToValidate and ContainerId are set on the
        ' container.
        Me.__BuildControl__control2(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnOk() As Tordevik.Control.Button
        Dim button As New Tordevik.Control.Button()
        Me.btnOk = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnOk"
        ' Only btnOk enables client validation; btnBack leaves the property at its default.
        button.EnableClientValidate = True
        button.Text = "提 交"
        ' Removing first keeps btnOk_Click subscribed exactly once; on a freshly created button
        ' the removal does nothing.
        RemoveHandler button.Click, AddressOf Me.btnOk_Click
        AddHandler button.Click, AddressOf Me.btnOk_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Tordevik.Control.Button
        Dim button As New Tordevik.Control.Button()
        Me.btnBack = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnBack"
        button.Text = "返 回"
        ' Same remove-then-add pattern as btnOk, keeping one subscription to btnBack_Click.
        RemoveHandler button.Click, AddressOf Me.btnBack_Click
        AddHandler button.Click, AddressOf Me.btnBack_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlsummary1() As Tordevik.Control.Validator.ValidatorSummary
        Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
        Me.summary1 = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "summary1"
        Return summary
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' This is 302 characters from offset 417749, which is 416322 + 1427, the end of the reply
        ' list page's last chunk. The chunks of both pages therefore sit in one sequence of
        ' offsets.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(417749, 302, False))
        ' The order of the AddParsedSubObject calls is the render order: resource chunk, text box,
        ' tip span, validator container, table close, OK button, a non-breaking space, Back
        ' button, and then the summary after the closing div.
        Dim groupNameBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtGroupName()
        parser.AddParsedSubObject(groupNameBox)
        ' An empty span beside the text box, with id txtGroupNameTip and class msgNormal.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    <span id=""txtGroupNameTip"" class=""msgNormal""></span>" & vbCrLf & "                    "))
        Dim container As Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer1()
        parser.AddParsedSubObject(container)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
        Dim okButton As Tordevik.Control.Button = Me.__BuildControlbtnOk()
        parser.AddParsedSubObject(okButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            &nbsp;" & vbCrLf & "            "))
        Dim backButton As Tordevik.Control.Button = Me.__BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
        ' The summary is added last, but the container refers to it only by the ID string
        ' "summary1", so its position does not affect that link.
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsummary1()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_comment_addgroup_aspx)
        ' An empty title is assigned here.
        __ctrl.Title = ""
        ' Resolved against the page's folder, this is ~/admin/form.master, the same file as
        ' dependencies(1).
        __ctrl.MasterPageFile = "../form.master"
        ' InitializeCulture runs before any content template is registered.
        Me.InitializeCulture()
        ' The keys "navigator" and "content" must match ContentPlaceHolder IDs in the master page,
        ' or that content is not placed.
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' These two newline literals sit outside both content templates.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' The pointer must be set before __BuildControlContent2 calls
        ' CreateResourceBasedLiteralControl, whose offsets are read against this resource starting
        ' at 0.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        ' Adds the dependencies wrapped once by the constructor to this instance.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' This value must stay constant for this page type, for the same view state reason as on
        ' the reply list page.
        Return 1862829677
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Delegates unchanged to the base page's request processing; this public override is what
        ' the class's IHttpHandler implementation exposes.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
