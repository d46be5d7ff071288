Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Public Class admin_advertisement_updateadpostion_aspx
    Inherits Global.Tordevik.Web.Manage.Advertisement.updateadpostion
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Advertisement/updateadpostion.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/Advertisement/updateadpostion.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return DirectCast(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt; <a href=""adpostionlist.aspx"">广告位管理</a> &gt;" & vbCrLf & "    修改广告位" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtGuid() As Global.Tordevik.Control.TextBox
        Dim textBox As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        txtGuid = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtGuid"
        textBox.MaxLength = 50
        textBox.Width = New Unit(280.0R, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtGuidOld() As HiddenField
        Dim field As HiddenField = New HiddenField()
        txtGuidOld = field
        field.TemplateControl = Me
        field.ID = "txtGuidOld"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtGuidTip() As HtmlGenericControl
        Dim span As HtmlGenericControl = New HtmlGenericControl("span")
        txtGuidTip = span
        span.TemplateControl = Me
        span.ID = "txtGuidTip"
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Global.Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = New Global.Tordevik.Control.Validator.InputStringClientValidator()
        validator.Regex = "[A-Za-z0-9_-]+"
        validator.ErrorMessage = "广告位编号不能为空，可以包含字母、数字、下划线、短横线。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As Global.Tordevik.Control.Validator.AjaxClientValidator
        Dim validator As Global.Tordevik.Control.Validator.AjaxClientValidator = New Global.Tordevik.Control.Validator.AjaxClientValidator()
        validator.ErrorMessage = "广告位编号已被占用"
        validator.Url = "../service/adpostion.asmx/PositionGuidIsAvailable"
        validator.BeforeAjaxCall = "beforeAjaxCall"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim stringValidator As Global.Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control3()
        __ctrl.Add(stringValidator)
        Dim ajaxValidator As Global.Tordevik.Control.Validator.AjaxClientValidator = __BuildControl__control4()
        __ctrl.Add(ajaxValidator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer2() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim container As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer2 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer2"
        container.ControlToValidate = "txtGuid"
        container.ContainerId = "sumSiteSetting"
        __BuildControl__control2(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtName() As Global.Tordevik.Control.TextBox
        Dim textBox As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        txtName = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtName"
        textBox.MaxLength = 50
        textBox.Width = New Unit(280.0R, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtNameTip() As HtmlGenericControl
        Dim span As HtmlGenericControl = New HtmlGenericControl("span")
        txtNameTip = span
        span.TemplateControl = Me
        span.ID = "txtNameTip"
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As Global.Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = New Global.Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "广告位名称不能为空。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control5(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control6()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim container As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer1 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer1"
        container.ControlToValidate = "txtName"
        container.ContainerId = "sumSiteSetting"
        __BuildControl__control5(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtWidth() As Global.Tordevik.Control.TextBox
        Dim textBox As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        txtWidth = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtWidth"
        textBox.MaxLength = 11
        textBox.Width = New Unit(45.0R, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtWidthTip() As HtmlGenericControl
        Dim span As HtmlGenericControl = New HtmlGenericControl("span")
        txtWidthTip = span
        span.TemplateControl = Me
        span.ID = "txtWidthTip"
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As Global.Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = New Global.Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "宽度不能为空，且只能为数字。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control8()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer3() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim container As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer3 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer3"
        container.ControlToValidate = "txtWidth"
        container.ContainerId = "sumSiteSetting"
        __BuildControl__control7(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtHeight() As Global.Tordevik.Control.TextBox
        Dim textBox As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        txtHeight = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtHeight"
        textBox.MaxLength = 11
        textBox.Width = New Unit(45.0R, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtHeightTip() As HtmlGenericControl
        Dim span As HtmlGenericControl = New HtmlGenericControl("span")
        txtHeightTip = span
        span.TemplateControl = Me
        span.ID = "txtHeightTip"
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As Global.Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = New Global.Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "高度不能为空，且只能为数字。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control10()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer4() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim container As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer4 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer4"
        container.ControlToValidate = "txtHeight"
        container.ContainerId = "sumSiteSetting"
        __BuildControl__control9(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtTips() As Global.Tordevik.Control.TextBox
        Dim textBox As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        txtTips = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtTips"
        textBox.TextMode = TextBoxMode.MultiLine
        textBox.Rows = 5
        textBox.Width = New Unit(96.0R, UnitType.Percentage)
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Global.Tordevik.Control.Button
        Dim button As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
        btnSave = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnSave"
        button.EnableClientValidate = True
        button.Text = "提 交"
        RemoveHandler button.Click, AddressOf MyBase.btnSave_Click
        AddHandler button.Click, AddressOf MyBase.btnSave_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Global.Tordevik.Control.Button
        Dim button As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
        btnBack = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnBack"
        button.EnableClientValidate = False
        button.Text = "返 回"
        RemoveHandler button.Click, AddressOf MyBase.btnBack_Click
        AddHandler button.Click, AddressOf MyBase.btnBack_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlsumSiteSetting() As Global.Tordevik.Control.Validator.ValidatorSummary
        Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = New Global.Tordevik.Control.Validator.ValidatorSummary()
        sumSiteSetting = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "sumSiteSetting"
        Return summary
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhiddenFieldPostionID() As HiddenField
        Dim field As HiddenField = New HiddenField()
        hiddenFieldPostionID = field
        field.TemplateControl = Me
        field.ID = "hiddenFieldPostionID"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim guidBox As Global.Tordevik.Control.TextBox = __BuildControltxtGuid()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(guidBox)
        Dim guidOldField As HiddenField = __BuildControltxtGuidOld()
        parser.AddParsedSubObject(guidOldField)
        Dim guidTip As HtmlGenericControl = __BuildControltxtGuidTip()
        parser.AddParsedSubObject(guidTip)
        Dim guidContainer As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer2()
        parser.AddParsedSubObject(guidContainer)
        Dim nameBox As Global.Tordevik.Control.TextBox = __BuildControltxtName()
        parser.AddParsedSubObject(nameBox)
        Dim nameTip As HtmlGenericControl = __BuildControltxtNameTip()
        parser.AddParsedSubObject(nameTip)
        Dim nameContainer As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(nameContainer)
        Dim widthBox As Global.Tordevik.Control.TextBox = __BuildControltxtWidth()
        parser.AddParsedSubObject(widthBox)
        Dim widthTip As HtmlGenericControl = __BuildControltxtWidthTip()
        parser.AddParsedSubObject(widthTip)
        Dim widthContainer As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer3()
        parser.AddParsedSubObject(widthContainer)
        Dim heightBox As Global.Tordevik.Control.TextBox = __BuildControltxtHeight()
        parser.AddParsedSubObject(heightBox)
        Dim heightTip As HtmlGenericControl = __BuildControltxtHeightTip()
        parser.AddParsedSubObject(heightTip)
        Dim heightContainer As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer4()
        parser.AddParsedSubObject(heightContainer)
        Dim tipsBox As Global.Tordevik.Control.TextBox = __BuildControltxtTips()
        parser.AddParsedSubObject(tipsBox)
        Dim saveButton As Global.Tordevik.Control.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        Dim backButton As Global.Tordevik.Control.Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumSiteSetting()
        parser.AddParsedSubObject(summary)
        Dim positionIdField As HiddenField = __BuildControlhiddenFieldPostionID()
        parser.AddParsedSubObject(positionIdField)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent2))
    End Sub

    Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        MyBase.WriteUTF8ResourceString(__w, 137097, 291, False)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & vbCrLf & "                    <script type=""text/javascript"">" & vbCrLf & "                         " & vbCrLf & "                        function beforeAjaxCall() {" & vbCrLf & "                            var guid = $(""#")
        __w.Write(txtGuid.ClientID)
        __w.Write(""").val();" & vbCrLf & "                            var guidold = $(""#")
        __w.Write(txtGuidOld.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 137388, 828, False)
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    宽度" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(8).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(9).RenderControl(__w)
        __w.Write(vbCrLf & "                    &nbsp;&nbsp;" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    高度" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(10).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(11).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(12).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    备注" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(13).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
        parameterContainer.Controls(14).RenderControl(__w)
        __w.Write(vbCrLf & "            ")
        parameterContainer.Controls(15).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
        parameterContainer.Controls(16).RenderControl(__w)
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(17).RenderControl(__w)
        __w.Write(vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_advertisement_updateadpostion_aspx)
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
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1328945355
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
