Option Strict On
Option Explicit On

Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_roles_add_aspx
    Inherits Global.Tordevik.Web.Manage.Roles.add
    Implements Global.System.Web.SessionState.IRequiresSessionState, Global.System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Roles/add.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/Roles/add.aspx"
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
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected Shadows ReadOnly Property [Profile]() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance property.
    '''</summary>
    '''<remarks>
    '''Auto-generated property.
    '''</remarks>
    Protected Overloads ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; <a href=""list.aspx"">用户组管理</a> &gt; 新增用户组" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtRoleName() As Global.Tordevik.Control.TextBox
        Dim ctrl As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        txtRoleName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtRoleName"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtRoleNameTip() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtRoleNameTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtRoleNameTip"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As Global.Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = New Global.Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "用户组名称不能为空"
        Return validator
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Global.Tordevik.Control.Validator.AjaxClientValidator
        Dim validator As Global.Tordevik.Control.Validator.AjaxClientValidator = New Global.Tordevik.Control.Validator.AjaxClientValidator()
        validator.ErrorMessage = "用户组名称已经存在"
        validator.Url = "../service/user.asmx/CheckRolenameIsExists"
        validator.Callback = "func"
        validator.BeforeAjaxCall = "beforeAjaxCall"
        Return validator
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control3(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim inputValidator As Global.Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control4()
        __ctrl.Add(inputValidator)
        Dim ajaxValidator As Global.Tordevik.Control.Validator.AjaxClientValidator = __BuildControl__control5()
        __ctrl.Add(ajaxValidator)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim container As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ContainerId = "summary1"
        container.Nullable = False
        container.Description = "请填写用户组名称"
        container.ControlToValidate = "txtRoleName"
        __BuildControl__control3(container.Validators)
        Return container
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtDescrible() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        txtDescrible = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtDescrible"
        ctrl.TextMode = Global.System.Web.UI.WebControls.TextBoxMode.MultiLine
        ctrl.Rows = 4
        ctrl.Columns = 50
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlisManage() As Global.System.Web.UI.WebControls.CheckBox
        Dim ctrl As Global.System.Web.UI.WebControls.CheckBox = New Global.System.Web.UI.WebControls.CheckBox()
        isManage = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "isManage"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnOk() As Global.Tordevik.Control.Button
        Dim ctrl As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
        btnOk = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnOk"
        ctrl.EnableClientValidate = True
        ctrl.Text = "提 交"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnOk_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnOk_Click
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Global.Tordevik.Control.Button
        Dim ctrl As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
        btnBack = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnBack"
        ctrl.Text = "返 回"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnBack_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnBack_Click
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsummary1() As Global.Tordevik.Control.Validator.ValidatorSummary
        Dim ctrl As Global.Tordevik.Control.Validator.ValidatorSummary = New Global.Tordevik.Control.Validator.ValidatorSummary()
        summary1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "summary1"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim roleNameBox As Global.Tordevik.Control.TextBox = __BuildControltxtRoleName()
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(roleNameBox)
        Dim roleNameTip As Global.System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtRoleNameTip()
        parser.AddParsedSubObject(roleNameTip)
        Dim validatorContainer As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControl__control2()
        parser.AddParsedSubObject(validatorContainer)
        Dim describleBox As Global.System.Web.UI.WebControls.TextBox = __BuildControltxtDescrible()
        parser.AddParsedSubObject(describleBox)
        Dim manageCheck As Global.System.Web.UI.WebControls.CheckBox = __BuildControlisManage()
        parser.AddParsedSubObject(manageCheck)
        Dim okButton As Global.Tordevik.Control.Button = __BuildControlbtnOk()
        parser.AddParsedSubObject(okButton)
        Dim backButton As Global.Tordevik.Control.Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = __BuildControlsummary1()
        parser.AddParsedSubObject(summary)
        __ctrl.SetRenderMethodDelegate(New Global.System.Web.UI.RenderMethod(AddressOf __RenderContent2))
    End Sub

    Private Sub __RenderContent2(ByVal __w As Global.System.Web.UI.HtmlTextWriter, ByVal parameterContainer As Global.System.Web.UI.Control)
        MyBase.WriteUTF8ResourceString(__w, 393179, 310, False)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 393489, 286, True)
        __w.Write(txtRoleName.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 393775, 660, False)
        parameterContainer.Controls(3).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 394435, 305, False)
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write("后台用户组" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "            &nbsp;" & vbCrLf & "            ")
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_roles_add_aspx)
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -921821805
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
