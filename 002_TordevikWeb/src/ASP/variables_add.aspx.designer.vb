Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web.UI

Namespace Global.ASP
    Public Class admin_variables_add_aspx
        Inherits Global.Tordevik.Web.Manage.variables.add
        Implements Global.System.Web.SessionState.IRequiresSessionState, Global.System.Web.IHttpHandler

        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/admin/variables/add.aspx"
            If Not admin_variables_add_aspx.__initialized Then
                admin_variables_add_aspx.__stringResource = Me.ReadStringResource()
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/variables/add.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                admin_variables_add_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                admin_variables_add_aspx.__initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; <a href=""list.aspx"">常量管理</a> &gt; 新增常量" & vbCrLf & "    </div>" & vbCrLf))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control3() As WebControls.ListItem
            Dim item As New WebControls.ListItem()
            item.Value = "0"
            item.Selected = True
            item.Text = "字符常量"
            Return item
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control4() As WebControls.ListItem
            Dim item As New WebControls.ListItem()
            item.Value = "1"
            item.Text = "集合常量"
            Return item
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControl__control2(ByVal __ctrl As WebControls.ListItemCollection)
            Dim stringItem As WebControls.ListItem = Me.__BuildControl__control3()
            __ctrl.Add(stringItem)
            Dim collectionItem As WebControls.ListItem = Me.__BuildControl__control4()
            __ctrl.Add(collectionItem)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlRadioButtonListIsParent() As WebControls.RadioButtonList
            Dim ctrl As New WebControls.RadioButtonList()
            Me.RadioButtonListIsParent = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadioButtonListIsParent"
            ctrl.RepeatColumns = 2
            ctrl.RepeatDirection = WebControls.RepeatDirection.Horizontal
            ctrl.RepeatLayout = WebControls.RepeatLayout.Flow
            Me.__BuildControl__control2(ctrl.Items)
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControltxtName() As Global.Tordevik.Control.TextBox
            Dim ctrl As New Global.Tordevik.Control.TextBox()
            Me.txtName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtName"
            ctrl.Width = New WebControls.Unit(300.0R, WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControltxtNameTip() As HtmlControls.HtmlGenericControl
            Dim ctrl As New HtmlControls.HtmlGenericControl("span")
            Me.txtNameTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtNameTip"
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControl__control6() As Global.Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputStringClientValidator()
            validator.ErrorMessage = "常量名称必须是以字母开头的字母或数字的组合"
            validator.Regex = "^[a-zA-Z]+[a-zA-Z0-9]*$"
            Return validator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControl__control5(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control6()
            __ctrl.Add(validator)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlValidatorContainer1() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim ctrl As New Global.Tordevik.Control.Validator.ValidatorContainer()
            Me.ValidatorContainer1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ValidatorContainer1"
            ctrl.ContainerId = "summary1"
            ctrl.SuccessMessage = "格式正确"
            ctrl.Nullable = False
            ctrl.NullMessage = "常量名称不能为空"
            ctrl.ControlToValidate = "txtName"
            ctrl.Description = "常量名称必须是以字母开头的字母或数字的组合"
            Me.__BuildControl__control5(ctrl.Validators)
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControltxtContent() As WebControls.TextBox
            Dim ctrl As New WebControls.TextBox()
            Me.txtContent = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtContent"
            ctrl.TextMode = WebControls.TextBoxMode.MultiLine
            ctrl.Width = New WebControls.Unit(98.0R, WebControls.UnitType.Percentage)
            ctrl.Height = New WebControls.Unit(150.0R, WebControls.UnitType.Pixel)
            ctrl.ToolTip = "如果为集合常量，则无需填写此项"
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlTextBoxDescription() As WebControls.TextBox
            Dim ctrl As New WebControls.TextBox()
            Me.TextBoxDescription = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "TextBoxDescription"
            ctrl.Width = New WebControls.Unit(98.0R, WebControls.UnitType.Percentage)
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlbtnOk() As Global.Tordevik.Control.Button
            Dim ctrl As New Global.Tordevik.Control.Button()
            Me.btnOk = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnOk"
            ctrl.EnableClientValidate = True
            ctrl.Text = "提 交"
            RemoveHandler ctrl.Click, AddressOf Me.btnOk_Click
            AddHandler ctrl.Click, AddressOf Me.btnOk_Click
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlbtnBack() As Global.Tordevik.Control.Button
            Dim ctrl As New Global.Tordevik.Control.Button()
            Me.btnBack = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnBack"
            ctrl.Text = "返 回"
            RemoveHandler ctrl.Click, AddressOf Me.btnBack_Click
            AddHandler ctrl.Click, AddressOf Me.btnBack_Click
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Function __BuildControlsummary1() As Global.Tordevik.Control.Validator.ValidatorSummary
            Dim ctrl As New Global.Tordevik.Control.Validator.ValidatorSummary()
            Me.summary1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "summary1"
            Return ctrl
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(511287, 307, False))
            Dim radioList As WebControls.RadioButtonList = Me.__BuildControlRadioButtonListIsParent()
            parser.AddParsedSubObject(radioList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    常量名称" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim nameBox As Global.Tordevik.Control.TextBox = Me.__BuildControltxtName()
            parser.AddParsedSubObject(nameBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim nameTip As HtmlControls.HtmlGenericControl = Me.__BuildControltxtNameTip()
            parser.AddParsedSubObject(nameTip)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim container As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer1()
            parser.AddParsedSubObject(container)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    内容" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim contentBox As WebControls.TextBox = Me.__BuildControltxtContent()
            parser.AddParsedSubObject(contentBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    备注" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim descriptionBox As WebControls.TextBox = Me.__BuildControlTextBoxDescription()
            parser.AddParsedSubObject(descriptionBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""3"" align=""center"">" & vbCrLf & "                    <div class=""submitWrap"">" & vbCrLf & "                        "))
            Dim okButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnOk()
            parser.AddParsedSubObject(okButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        &nbsp;" & vbCrLf & "                        "))
            Dim backButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnBack()
            parser.AddParsedSubObject(backButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf & "    "))
            Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsummary1()
            parser.AddParsedSubObject(summary)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub __BuildControlTree(ByVal __ctrl As admin_variables_add_aspx)
            __ctrl.MasterPageFile = "../form.master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            Me.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(admin_variables_add_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(admin_variables_add_aspx.__fileDependencies)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return -312660267
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
