Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Public Class admin_userpic_addpic_aspx
    Inherits Tordevik.Web.Manage.UserPic.addpic
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/admin/UserPic/addpic.aspx"
        If Not admin_userpic_addpic_aspx.__initialized Then
            admin_userpic_addpic_aspx.__stringResource = Me.ReadStringResource()
            Dim dependencies() As String = New String(3) {}
            dependencies(0) = "~/admin/UserPic/addpic.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            admin_userpic_addpic_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            admin_userpic_addpic_aspx.__initialized = True
        End If
    End Sub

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

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; <a href=""list.aspx"">用户头像管理</a> &gt; 新增用户头像" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtUrl() As Tordevik.Control.TextBox
        Dim textBox As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        txtUrl = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtUrl"
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtUrlTip() As HtmlGenericControl
        Dim tip As HtmlGenericControl = New HtmlGenericControl("div")
        txtUrlTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtUrlTip"
        Dim parser As IParserAccessor = CType(tip, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Return tip
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtOrder() As TextBox
        Dim textBox As TextBox = New TextBox()
        txtOrder = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtOrder"
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtOrderTip() As HtmlGenericControl
        Dim tip As HtmlGenericControl = New HtmlGenericControl("div")
        txtOrderTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtOrderTip"
        Dim parser As IParserAccessor = CType(tip, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Return tip
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = New Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "排序顺序应为数字。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer2() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer2 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer2"
        container.ContainerId = "summary1"
        container.Description = "排序顺序值越大越靠后"
        container.ControlToValidate = "txtOrder"
        __BuildControl__control2(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnOk() As Tordevik.Control.Button
        Dim button As Tordevik.Control.Button = New Tordevik.Control.Button()
        btnOk = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnOk"
        button.EnableClientValidate = True
        button.Text = "提 交"
        RemoveHandler button.Click, AddressOf MyBase.btnOk_Click
        AddHandler button.Click, AddressOf MyBase.btnOk_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Tordevik.Control.Button
        Dim button As Tordevik.Control.Button = New Tordevik.Control.Button()
        btnBack = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnBack"
        button.Text = "返 回"
        RemoveHandler button.Click, AddressOf MyBase.btnBack_Click
        AddHandler button.Click, AddressOf MyBase.btnBack_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsummary1() As Tordevik.Control.Validator.ValidatorSummary
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = New Tordevik.Control.Validator.ValidatorSummary()
        summary1 = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "summary1"
        Return summary
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(519127, 326, False))
        Dim urlBox As Tordevik.Control.TextBox = __BuildControltxtUrl()
        parser.AddParsedSubObject(urlBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim urlTip As HtmlGenericControl = __BuildControltxtUrlTip()
        parser.AddParsedSubObject(urlTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    排序顺序" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim orderBox As TextBox = __BuildControltxtOrder()
        parser.AddParsedSubObject(orderBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim orderTip As HtmlGenericControl = __BuildControltxtOrderTip()
        parser.AddParsedSubObject(orderTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim container As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer2()
        parser.AddParsedSubObject(container)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>          " & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""3"" align=""center"">" & vbCrLf & "                    "))
        Dim okButton As Tordevik.Control.Button = __BuildControlbtnOk()
        parser.AddParsedSubObject(okButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                   &nbsp;" & vbCrLf & "                    "))
        Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf & "    "))
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsummary1()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_userpic_addpic_aspx)
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(admin_userpic_addpic_aspx.__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(admin_userpic_addpic_aspx.__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -100986217
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
