Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web
Imports System.Web.Caching
Imports System.Web.SessionState
Imports System.Web.Security
Imports System.Web.Profile
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebParts
Imports System.Web.UI.HtmlControls


Namespace Global.ASP
Public Class admin_survey_surveyitemedit_aspx
    Inherits Global.Tordevik.Web.Manage.Survey.surveyitemedit
    Implements Global.System.Web.SessionState.IRequiresSessionState, Global.System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Survey/surveyitemedit.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/Survey/surveyitemedit.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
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

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; <a href=""surveylist.aspx"">问卷调查管理</a> &gt;" & vbCrLf & "        <a href=""surveyitemlist.aspx"">内容调查选项管理</a> &gt; 修噶问卷调查选项</div>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtQuestionTitle() As TextBox
        Dim box As New TextBox()
        Me.txtQuestionTitle = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtQuestionTitle"
        box.Width = New Unit(300.0R, UnitType.Pixel)
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtQuestionTitleTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Me.txtQuestionTitleTip = span
        span.TemplateControl = Me
        span.ID = "txtQuestionTitleTip"
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Global.Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Global.Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "问题题目不能为空。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer2() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer2 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer2"
        container.ContainerId = "summary1"
        container.ControlToValidate = "txtQuestionTitle"
        container.Nullable = False
        Me.__BuildControl__control2(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtShowOrder() As TextBox
        Dim box As New TextBox()
        Me.txtShowOrder = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtShowOrder"
        box.Text = "0"
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtShowOrderTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Me.txtShowOrderTip = span
        span.TemplateControl = Me
        span.ID = "txtShowOrderTip"
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Global.Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As New Global.Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "排序序号应为数字。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = Me.__BuildControl__control5()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer1 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer1"
        container.ContainerId = "summary1"
        container.Description = "排序序号值越大越靠后。"
        container.ControlToValidate = "txtShowOrder"
        Me.__BuildControl__control4(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Selected = True
        item.Text = "是"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "否"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As ListItemCollection)
        Dim yesItem As ListItem = Me.__BuildControl__control7()
        __ctrl.Add(yesItem)
        Dim noItem As ListItem = Me.__BuildControl__control8()
        __ctrl.Add(noItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrblIsEnable() As RadioButtonList
        Dim list As New RadioButtonList()
        Me.rblIsEnable = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "rblIsEnable"
        list.RepeatDirection = RepeatDirection.Horizontal
        list.RepeatLayout = RepeatLayout.Flow
        Me.__BuildControl__control6(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "水平"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "垂直"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As ListItemCollection)
        Dim horizontalItem As ListItem = Me.__BuildControl__control10()
        __ctrl.Add(horizontalItem)
        Dim verticalItem As ListItem = Me.__BuildControl__control11()
        __ctrl.Add(verticalItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldplDirectory() As DropDownList
        Dim list As New DropDownList()
        Me.dplDirectory = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "dplDirectory"
        Me.__BuildControl__control9(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As ListItem
        Dim item As New ListItem()
        item.Value = "radioList"
        item.Text = "单项选择"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As ListItem
        Dim item As New ListItem()
        item.Value = "checklist"
        item.Text = "多项选择"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As ListItem
        Dim item As New ListItem()
        item.Value = "singleText"
        item.Text = "单行文本"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As ListItem
        Dim item As New ListItem()
        item.Value = "multiText"
        item.Text = "多行文本"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control12(ByVal __ctrl As ListItemCollection)
        Dim radioItem As ListItem = Me.__BuildControl__control13()
        __ctrl.Add(radioItem)
        Dim checkItem As ListItem = Me.__BuildControl__control14()
        __ctrl.Add(checkItem)
        Dim singleTextItem As ListItem = Me.__BuildControl__control15()
        __ctrl.Add(singleTextItem)
        Dim multiTextItem As ListItem = Me.__BuildControl__control16()
        __ctrl.Add(multiTextItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldplQuestionType() As DropDownList
        Dim list As New DropDownList()
        Me.dplQuestionType = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "dplQuestionType"
        DirectCast(list, IAttributeAccessor).SetAttribute("onclick", "slectControl();")
        Me.__BuildControl__control12(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldplQuestionTypeTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Me.dplQuestionTypeTip = span
        span.TemplateControl = Me
        span.ID = "dplQuestionTypeTip"
        Dim parser As IParserAccessor = span
        parser.AddParsedSubObject(New LiteralControl("选择问题类型"))
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtWidth() As TextBox
        Dim box As New TextBox()
        Me.txtWidth = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtWidth"
        box.Text = "0"
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtWidthTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Me.txtWidthTip = span
        span.TemplateControl = Me
        span.ID = "txtWidthTip"
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As Global.Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As New Global.Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "宽度应为数字。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = Me.__BuildControl__control18()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer4() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer4 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer4"
        container.Nullable = True
        container.ContainerId = "summary1"
        container.ControlToValidate = "txtWidth"
        Me.__BuildControl__control17(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtHeight() As TextBox
        Dim box As New TextBox()
        Me.txtHeight = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtHeight"
        box.Text = "0"
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtHeightTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Me.txtHeightTip = span
        span.TemplateControl = Me
        span.ID = "txtHeightTip"
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As Global.Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As New Global.Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "高度应为数字。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control19(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = Me.__BuildControl__control20()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer5() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer5 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer5"
        container.Nullable = True
        container.ContainerId = "summary1"
        container.ControlToValidate = "txtHeight"
        Me.__BuildControl__control19(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtNum() As TextBox
        Dim box As New TextBox()
        Me.txtNum = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtNum"
        box.Text = "0"
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSet() As Button
        Dim btn As New Button()
        Me.btnSet = btn
        btn.TemplateControl = Me
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "btnSet"
        btn.Text = "设 置"
        btn.OnClientClick = "slectControl();"
        RemoveHandler btn.Click, AddressOf MyBase.btnSet_Click
        AddHandler btn.Click, AddressOf MyBase.btnSet_Click
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtNumTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Me.txtNumTip = span
        span.TemplateControl = Me
        span.ID = "txtNumTip"
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As Global.Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As New Global.Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "请填写正确的选项数目"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control21(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = Me.__BuildControl__control22()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer7() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer7 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = True
        container.ID = "ValidatorContainer7"
        container.Description = "选项数目,只能是数字"
        container.ControlToValidate = "txtNum"
        container.ContainerId = "summary1"
        Me.__BuildControl__control21(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control23(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <table cellpadding=""0"" cellspacing=""0"" width=""99%"" border=""0"" align=""center"" class=""tab1"">" & vbCrLf & "                        "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As TextBox
        Dim box As New TextBox()
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtValue"
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As TextBox
        Dim box As New TextBox()
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtTitle"
        box.Width = New Unit(60.0R, UnitType.Percentage)
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control24(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(257267, 273, False))
        Dim valueBox As TextBox = Me.__BuildControl__control25()
        parser.AddParsedSubObject(valueBox)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(257540, 337, False))
        Dim titleBox As TextBox = Me.__BuildControl__control26()
        parser.AddParsedSubObject(titleBox)
        parser.AddParsedSubObject(New LiteralControl("<span id=""txtTitleTip"" class=""msgNone"">选项显示名称</span>" & vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control27(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </table>" & vbCrLf & "                        "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrowsList() As Repeater
        Dim rows As New Repeater()
        Me.rowsList = rows
        rows.TemplateControl = Me
        rows.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control23))
        rows.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control24))
        rows.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control27))
        rows.ID = "rowsList"
        Return rows
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnOk() As Global.Tordevik.Control.Button
        Dim btn As New Global.Tordevik.Control.Button()
        Me.btnOk = btn
        btn.TemplateControl = Me
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "btnOk"
        btn.EnableClientValidate = True
        btn.Text = "提 交"
        RemoveHandler btn.Click, AddressOf MyBase.btnOk_Click
        AddHandler btn.Click, AddressOf MyBase.btnOk_Click
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Global.Tordevik.Control.Button
        Dim btn As New Global.Tordevik.Control.Button()
        Me.btnBack = btn
        btn.TemplateControl = Me
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "btnBack"
        btn.Text = "返 回"
        RemoveHandler btn.Click, AddressOf MyBase.btnBack_Click
        AddHandler btn.Click, AddressOf MyBase.btnBack_Click
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlsummary1() As Global.Tordevik.Control.Validator.ValidatorSummary
        Dim summary As New Global.Tordevik.Control.Validator.ValidatorSummary()
        Me.summary1 = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "summary1"
        Return summary
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim questionTitleBox As TextBox = Me.__BuildControltxtQuestionTitle()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(questionTitleBox)
        Dim questionTitleSpan As HtmlGenericControl = Me.__BuildControltxtQuestionTitleTip()
        parser.AddParsedSubObject(questionTitleSpan)
        Dim questionTitleValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer2()
        parser.AddParsedSubObject(questionTitleValidator)
        Dim showOrderBox As TextBox = Me.__BuildControltxtShowOrder()
        parser.AddParsedSubObject(showOrderBox)
        Dim showOrderSpan As HtmlGenericControl = Me.__BuildControltxtShowOrderTip()
        parser.AddParsedSubObject(showOrderSpan)
        Dim showOrderValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer1()
        parser.AddParsedSubObject(showOrderValidator)
        Dim isEnableList As RadioButtonList = Me.__BuildControlrblIsEnable()
        parser.AddParsedSubObject(isEnableList)
        Dim directoryList As DropDownList = Me.__BuildControldplDirectory()
        parser.AddParsedSubObject(directoryList)
        Dim questionTypeList As DropDownList = Me.__BuildControldplQuestionType()
        parser.AddParsedSubObject(questionTypeList)
        Dim questionTypeSpan As HtmlGenericControl = Me.__BuildControldplQuestionTypeTip()
        parser.AddParsedSubObject(questionTypeSpan)
        Dim widthBox As TextBox = Me.__BuildControltxtWidth()
        parser.AddParsedSubObject(widthBox)
        Dim widthSpan As HtmlGenericControl = Me.__BuildControltxtWidthTip()
        parser.AddParsedSubObject(widthSpan)
        Dim widthValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer4()
        parser.AddParsedSubObject(widthValidator)
        Dim heightBox As TextBox = Me.__BuildControltxtHeight()
        parser.AddParsedSubObject(heightBox)
        Dim heightSpan As HtmlGenericControl = Me.__BuildControltxtHeightTip()
        parser.AddParsedSubObject(heightSpan)
        Dim heightValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer5()
        parser.AddParsedSubObject(heightValidator)
        Dim numBox As TextBox = Me.__BuildControltxtNum()
        parser.AddParsedSubObject(numBox)
        Dim setButton As Button = Me.__BuildControlbtnSet()
        parser.AddParsedSubObject(setButton)
        Dim numSpan As HtmlGenericControl = Me.__BuildControltxtNumTip()
        parser.AddParsedSubObject(numSpan)
        Dim numValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer7()
        parser.AddParsedSubObject(numValidator)
        Dim rows As Repeater = Me.__BuildControlrowsList()
        parser.AddParsedSubObject(rows)
        Dim okButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnOk()
        parser.AddParsedSubObject(okButton)
        Dim backButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsummary1()
        parser.AddParsedSubObject(summary)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent2))
    End Sub

    Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        MyBase.WriteUTF8ResourceString(__w, 257877, 306, False)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                    " & vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            " & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    排序序号" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "           " & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    是否启用" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(6).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 258183, 358, False)
        parameterContainer.Controls(7).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 258541, 312, False)
        parameterContainer.Controls(8).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(9).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 258853, 268, False)
        parameterContainer.Controls(10).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(11).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(12).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr id=""heitht"" style=""display: none;"">" & vbCrLf & "                <td class=""textright"" style=""width: 20%;"">" & vbCrLf & "                    文本框高度" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(13).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(14).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(15).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr id=""setNum"" >" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    设置选项数目" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(16).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(17).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(18).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(19).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr id=""dataRows"" >" & vbCrLf & "                <td colspan=""3"">" & vbCrLf & "                    ")
        parameterContainer.Controls(20).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
        parameterContainer.Controls(21).RenderControl(__w)
        __w.Write(vbCrLf & "            &nbsp;" & vbCrLf & "            ")
        parameterContainer.Controls(22).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
        parameterContainer.Controls(23).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 259121, 303, True)
        __w.Write(Me.dplQuestionType.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 259424, 1124, True)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_survey_surveyitemedit_aspx)
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 731702548
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
