Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports Tordevik.Control.Validator

Namespace Global.ASP
Public Class admin_usercontrols_widgets_privatemessage_config_ascx
    Inherits Tordevik.Web.Manage.UserControls.Widgets.PrivateMessage.config

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/UserControls/Widgets/PrivateMessage/config.ascx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            __initialized = True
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

    <DebuggerNonUserCode()>
    Private Function __BuildControltitle() As TextBox
        Dim ctrl As New TextBox()
        title = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "title"
        ctrl.Width = New Unit(300.0R, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltitleTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        titleTip = ctrl
        ctrl.ID = "titleTip"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTitleValidator() As InputStringClientValidator
        Dim validator As New InputStringClientValidator()
        validator.LowerBound = 0
        validator.UpperBound = 100
        validator.ErrorMessage = "请输入正确的模块名称"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTitleValidators(ByVal validators As ClientValidatorCollection)
        Dim validator As InputStringClientValidator = __BuildControlTitleValidator()
        validators.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer7() As ValidatorContainer
        Dim ctrl As New ValidatorContainer()
        ValidatorContainer7 = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "ValidatorContainer7"
        ctrl.ContainerId = "sumMenu"
        ctrl.Description = " 模块的名称"
        ctrl.ControlToValidate = "title"
        __BuildControlTitleValidators(ctrl.Validators)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlMaximizeItem() As ListItem
        Dim item As New ListItem()
        item.Selected = True
        item.Value = "1"
        item.Text = "最大化"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlMinimizeItem() As ListItem
        Dim item As New ListItem()
        item.Value = "2"
        item.Text = "最小化"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlOptItems(ByVal items As ListItemCollection)
        Dim maximizeItem As ListItem = __BuildControlMaximizeItem()
        items.Add(maximizeItem)
        Dim minimizeItem As ListItem = __BuildControlMinimizeItem()
        items.Add(minimizeItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlradOpt() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        radOpt = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "radOpt"
        ctrl.RepeatColumns = 2
        ctrl.RepeatLayout = RepeatLayout.Flow
        __BuildControlOptItems(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtShowCount() As TextBox
        Dim ctrl As New TextBox()
        txtShowCount = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "txtShowCount"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtShowCountTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        txtShowCountTip = ctrl
        ctrl.ID = "txtShowCountTip"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlShowCountValidator() As InputStringClientValidator
        Dim validator As New InputStringClientValidator()
        validator.LowerBound = 0
        validator.UpperBound = 100
        validator.ErrorMessage = "请输入正确的显示项目数"
        validator.Regex = "[0-9]+"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlShowCountValidators(ByVal validators As ClientValidatorCollection)
        Dim validator As InputStringClientValidator = __BuildControlShowCountValidator()
        validators.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As ValidatorContainer
        Dim ctrl As New ValidatorContainer()
        ValidatorContainer1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "ValidatorContainer1"
        ctrl.ContainerId = "sumMenu"
        ctrl.Description = " 短信显示个数"
        ctrl.ControlToValidate = "txtShowCount"
        __BuildControlShowCountValidators(ctrl.Validators)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Tordevik.Control.Button
        Dim ctrl As New Tordevik.Control.Button()
        btnSave = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "btnSave"
        ctrl.EnableClientValidate = True
        ctrl.Text = "提 交"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnSave_Click1
        AddHandler ctrl.Click, AddressOf MyBase.btnSave_Click1
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnReturn() As Tordevik.Control.Button
        Dim ctrl As New Tordevik.Control.Button()
        btnReturn = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "btnReturn"
        ctrl.EnableClientValidate = False
        ctrl.Text = "返 回"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnReturn_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnReturn_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlshowMessage() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        showMessage = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "color:Red")
        ctrl.ID = "showMessage"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlsumMenu() As ValidatorSummary
        Dim ctrl As New ValidatorSummary()
        sumMenu = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "sumMenu"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal target As admin_usercontrols_widgets_privatemessage_config_ascx)
        Dim parser As IParserAccessor = target
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<div class=""m_form"">" & vbCrLf & "    <table cellpadding=""3"" cellspacing=""1"" width=""100%"" border=""0"" class=""tab"">" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""textleft"" style=""width: 10%;"">" & vbCrLf & "                模块名称:" & vbCrLf & "            </td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
        Dim titleBox As TextBox = __BuildControltitle()
        parser.AddParsedSubObject(titleBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Dim titleTipSpan As HtmlGenericControl = __BuildControltitleTip()
        parser.AddParsedSubObject(titleTipSpan)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Dim titleValidator As ValidatorContainer = __BuildControlValidatorContainer7()
        parser.AddParsedSubObject(titleValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "        <tr>" & vbCrLf & "            <td class=""textleft"" style=""width: 10%;"">" & vbCrLf & "                显示方式:" & vbCrLf & "            </td>" & vbCrLf & "            <td>" & vbCrLf & "                "))
        Dim optList As RadioButtonList = __BuildControlradOpt()
        parser.AddParsedSubObject(optList)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(510996, 291, False))
        Dim showCountBox As TextBox = __BuildControltxtShowCount()
        parser.AddParsedSubObject(showCountBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Dim showCountTipSpan As HtmlGenericControl = __BuildControltxtShowCountTip()
        parser.AddParsedSubObject(showCountTipSpan)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Dim showCountValidator As ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(showCountValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "        </tr>" & vbCrLf & "    </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "        "))
        Dim saveButton As Tordevik.Control.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Dim returnButton As Tordevik.Control.Button = __BuildControlbtnReturn()
        parser.AddParsedSubObject(returnButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    "))
        Dim messageDiv As HtmlGenericControl = __BuildControlshowMessage()
        parser.AddParsedSubObject(messageDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</div>" & vbCrLf))
        Dim summary As ValidatorSummary = __BuildControlsumMenu()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
    End Sub
End Class
End Namespace
