' Builds the admin form page for editing a news source inside the form.master layout. It puts
' breadcrumb text in the navigator placeholder and, in the content placeholder, a source text box,
' a tip span, a validator container, save and back buttons, and a validator summary. Unlike the
' tag list page, part of the form markup comes from a string resource that the first constructor
' reads once. FrameworkInitialize points the page at that resource before building the tree. Built
' controls are stored in the base page's fields, and button clicks go to base handlers. The
' validator container links the text box and the summary only through ID strings.
Imports Tordevik.Web
Imports System.Web
Imports System.Web.Profile
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Public Class admin_news_updatenewssource_aspx
    Inherits Tordevik.Web.Manage.News.updatenewssource
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Read once from the base's string resource by the first constructor and shared by all
    ''' instances. Resource-based literals take their markup from it.
    ''' </summary>
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/News/updatenewssource.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' An upper bound of 3 gives four entries, indexes 0 to 3, one per file listed below.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/News/updatenewssource.aspx"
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
    Protected ReadOnly Property Profile() As DefaultProfile
        Get
            Return CType(Me.Context.Profile, DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance 属性。
    '''</summary>
    '''<remarks>
    '''自动生成的属性。
    '''</remarks>
    Protected ReadOnly Property ApplicationInstance() As HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The breadcrumb links back to newssourcelist.aspx, relative to this page's folder.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;<a href=""newssourcelist.aspx"">来源管理</a> &gt;" & vbCrLf & "    修改来源" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSource() As Tordevik.Control.TextBox
        Dim ctrl As New Tordevik.Control.TextBox()
        txtSource = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtSource"
        ' Limits input to 50 characters.
        ctrl.MaxLength = 50
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSourceTip() As HtmlGenericControl
        ' A plain span with an ID, so base code can address it as txtSourceTip.
        Dim ctrl As New HtmlGenericControl("span")
        txtSourceTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtSourceTip"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        ' The only validator attached to the container. Its message says the source cannot be
        ' empty.
        validator.ErrorMessage = "来源不能为空。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control3()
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
        ' ControlToValidate and ContainerId must match the IDs txtSource and sumSiteSetting set
        ' elsewhere in this file. Renaming either control without updating these strings breaks
        ' the link.
        ctrl.ControlToValidate = "txtSource"
        ctrl.ContainerId = "sumSiteSetting"
        __BuildControl__control2(ctrl.Validators)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Tordevik.Control.Button
        Dim ctrl As New Tordevik.Control.Button()
        btnSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ' Save runs client validation before posting, while the back button turns it off.
        ctrl.EnableClientValidate = True
        ctrl.Text = "提 交"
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
        ' The opening form markup comes from the shared string resource at the given offset and
        ' size. It must open the td, tr and table elements that the literal after the validator
        ' container closes.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(75346, 280, False))
        Dim sourceBox As Tordevik.Control.TextBox = __BuildControltxtSource()
        parser.AddParsedSubObject(sourceBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim tipSpan As HtmlGenericControl = __BuildControltxtSourceTip()
        parser.AddParsedSubObject(tipSpan)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim validatorContainer As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(validatorContainer)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
        Dim saveButton As Tordevik.Control.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
        ' The summary is added last, after the closing divs, yet the validator container reports
        ' to it by ID.
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumSiteSetting()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_news_updatenewssource_aspx)
        ' Resolved against this page's folder, the path gives ~/admin/form.master, the second
        ' dependency listed in the constructor.
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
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
        ' This call must come before __BuildControlTree, because resource-based literals read
        ' through this pointer. Offset 0 starts at the beginning of the shared resource.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -100995725
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
