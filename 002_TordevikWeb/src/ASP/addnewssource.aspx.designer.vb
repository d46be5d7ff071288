Option Strict On
Option Explicit On

Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_news_addnewssource_aspx
    Inherits Global.Tordevik.Web.Manage.News.addnewssource
    Implements Global.System.Web.SessionState.IRequiresSessionState, Global.System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/admin/News/addnewssource.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/News/addnewssource.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile属性。
    '''</summary>
    '''<remarks>
    '''自动生成的属性。
    '''</remarks>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile,Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance属性。
    '''</summary>
    '''<remarks>
    '''自动生成的属性。
    '''</remarks>
    Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt;<a href=""newssourcelist.aspx"">来源管理</a> &gt; 新增来源" & vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSource() As Global.Tordevik.Control.TextBox
        Dim sourceBox As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        txtSource = sourceBox
        sourceBox.TemplateControl = Me
        sourceBox.ApplyStyleSheetSkin(Me)
        sourceBox.ID = "txtSource"
        sourceBox.MaxLength = 50
        Return sourceBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSourceTip() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim sourceTip As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtSourceTip = sourceTip
        sourceTip.TemplateControl = Me
        sourceTip.ID = "txtSourceTip"
        Dim parser As Global.System.Web.UI.IParserAccessor = sourceTip
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Return sourceTip
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Global.Tordevik.Control.Validator.InputStringClientValidator
        Dim stringValidator As Global.Tordevik.Control.Validator.InputStringClientValidator = New Global.Tordevik.Control.Validator.InputStringClientValidator()
        stringValidator.ErrorMessage = "来源不能为空，中英文字符均可。"
        Return stringValidator
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim stringValidator As Global.Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control3()
        __ctrl.Add(stringValidator)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim container As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer1 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer1"
        container.ControlToValidate = "txtSource"
        container.ContainerId = "sumSiteSetting"
        Me.__BuildControl__control2(container.Validators)
        Return container
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Global.Tordevik.Control.Button
        Dim saveButton As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
        btnSave = saveButton
        saveButton.TemplateControl = Me
        saveButton.ApplyStyleSheetSkin(Me)
        saveButton.ID = "btnSave"
        saveButton.EnableClientValidate = True
        saveButton.Text = "提 交"
        RemoveHandler saveButton.Click, AddressOf MyBase.btnSave_Click
        AddHandler saveButton.Click, AddressOf MyBase.btnSave_Click
        Return saveButton
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Global.Tordevik.Control.Button
        Dim backButton As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
        btnBack = backButton
        backButton.TemplateControl = Me
        backButton.ApplyStyleSheetSkin(Me)
        backButton.ID = "btnBack"
        backButton.EnableClientValidate = False
        backButton.Text = "返 回"
        RemoveHandler backButton.Click, AddressOf MyBase.btnBack_Click
        AddHandler backButton.Click, AddressOf MyBase.btnBack_Click
        Return backButton
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsumSiteSetting() As Global.Tordevik.Control.Validator.ValidatorSummary
        Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = New Global.Tordevik.Control.Validator.ValidatorSummary()
        sumSiteSetting = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "sumSiteSetting"
        Return summary
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(73549, 279, False))
        Dim sourceBox As Global.Tordevik.Control.TextBox = Me.__BuildControltxtSource()
        parser.AddParsedSubObject(sourceBox)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim sourceTip As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtSourceTip()
        parser.AddParsedSubObject(sourceTip)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim container As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer1()
        parser.AddParsedSubObject(container)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
        Dim saveButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim backButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>   "))
        Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsumSiteSetting()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_news_addnewssource_aspx)
        __ctrl.MasterPageFile = "../form.master"
        Me.InitializeCulture()
        Me.AddContentTemplate("navigator", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("content", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 239977478
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
