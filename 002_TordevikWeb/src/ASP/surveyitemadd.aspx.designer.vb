Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Public Class admin_survey_surveyitemadd_aspx
    Inherits Global.Tordevik.Web.Manage.Survey.surveyitemadd
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/admin/Survey/surveyitemadd.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Survey/surveyitemadd.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile 属性。
    '''</summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance 属性。
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; <a href=""surveylist.aspx"">内容调查选项管理</a> &gt;" & vbCrLf & "        新增内容调查选项</div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtQuestionTitle() As TextBox
        Dim textBox As New TextBox()
        txtQuestionTitle = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtQuestionTitle"
        textBox.Width = New Unit(300.0R, UnitType.Pixel)
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtQuestionTitleTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        txtQuestionTitleTip = span
        span.TemplateControl = Me
        span.ID = "txtQuestionTitleTip"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Global.Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Global.Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "问题题目不能为空。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer2() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer2 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer2"
        container.ContainerId = "summary1"
        container.Nullable = False
        container.ControlToValidate = "txtQuestionTitle"
        Me.__BuildControl__control2(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtShowOrder() As TextBox
        Dim textBox As New TextBox()
        txtShowOrder = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtShowOrder"
        textBox.Text = "0"
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtShowOrderTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        txtShowOrderTip = span
        span.TemplateControl = Me
        span.ID = "txtShowOrderTip"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Global.Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As New Global.Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "排序序号应为数字。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = Me.__BuildControl__control5()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer1 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer1"
        container.ContainerId = "summary1"
        container.Description = "排序序号值越大越靠后。"
        container.ControlToValidate = "txtShowOrder"
        Me.__BuildControl__control4(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Selected = True
        item.Text = "是"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "否"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As ListItemCollection)
        Dim yesItem As ListItem = Me.__BuildControl__control7()
        __ctrl.Add(yesItem)
        Dim noItem As ListItem = Me.__BuildControl__control8()
        __ctrl.Add(noItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrblIsEnable() As RadioButtonList
        Dim list As New RadioButtonList()
        rblIsEnable = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "rblIsEnable"
        list.RepeatDirection = RepeatDirection.Horizontal
        list.RepeatLayout = RepeatLayout.Flow
        Me.__BuildControl__control6(list.Items)
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As ListItem
        Dim item As New ListItem()
        item.Value = "radioList"
        item.Text = "单项选择"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As ListItem
        Dim item As New ListItem()
        item.Value = "checklist"
        item.Text = "多项选择"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As ListItem
        Dim item As New ListItem()
        item.Value = "singleText"
        item.Text = "单行文本"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As ListItem
        Dim item As New ListItem()
        item.Value = "multiText"
        item.Text = "多行文本"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As ListItemCollection)
        Dim radioItem As ListItem = Me.__BuildControl__control10()
        __ctrl.Add(radioItem)
        Dim checkItem As ListItem = Me.__BuildControl__control11()
        __ctrl.Add(checkItem)
        Dim singleItem As ListItem = Me.__BuildControl__control12()
        __ctrl.Add(singleItem)
        Dim multiItem As ListItem = Me.__BuildControl__control13()
        __ctrl.Add(multiItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldplQuestionType() As DropDownList
        Dim list As New DropDownList()
        dplQuestionType = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "dplQuestionType"
        CType(list, IAttributeAccessor).SetAttribute("onclick", "slectControl();")
        Me.__BuildControl__control9(list.Items)
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldplQuestionTypeTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        dplQuestionTypeTip = span
        span.TemplateControl = Me
        span.ID = "dplQuestionTypeTip"
        Dim parser As IParserAccessor = span
        parser.AddParsedSubObject(New LiteralControl("选择问题类型"))
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "水平"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "垂直"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As ListItemCollection)
        Dim horizontalItem As ListItem = Me.__BuildControl__control15()
        __ctrl.Add(horizontalItem)
        Dim verticalItem As ListItem = Me.__BuildControl__control16()
        __ctrl.Add(verticalItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldplDirectory() As DropDownList
        Dim list As New DropDownList()
        dplDirectory = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "dplDirectory"
        Me.__BuildControl__control14(list.Items)
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtWidth() As TextBox
        Dim textBox As New TextBox()
        txtWidth = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtWidth"
        textBox.Text = "0"
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtWidthTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        txtWidthTip = span
        span.TemplateControl = Me
        span.ID = "txtWidthTip"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As Global.Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As New Global.Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "宽度应为数字。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = Me.__BuildControl__control18()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer4() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer4 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer4"
        container.Nullable = True
        container.ContainerId = "summary1"
        container.ControlToValidate = "txtWidth"
        Me.__BuildControl__control17(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtHeight() As TextBox
        Dim textBox As New TextBox()
        txtHeight = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtHeight"
        textBox.Text = "0"
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtHeightTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        txtHeightTip = span
        span.TemplateControl = Me
        span.ID = "txtHeightTip"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As Global.Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As New Global.Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "高度应为数字。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control19(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = Me.__BuildControl__control20()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer5() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer5 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer5"
        container.Nullable = True
        container.ContainerId = "summary1"
        container.ControlToValidate = "txtHeight"
        Me.__BuildControl__control19(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtNum() As TextBox
        Dim textBox As New TextBox()
        txtNum = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtNum"
        textBox.Text = "0"
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSet() As Button
        Dim button As New Button()
        btnSet = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnSet"
        button.Text = "设 置"
        button.OnClientClick = "slectControl();"
        RemoveHandler button.Click, AddressOf MyBase.btnSet_Click
        AddHandler button.Click, AddressOf MyBase.btnSet_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtNumTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        txtNumTip = span
        span.TemplateControl = Me
        span.ID = "txtNumTip"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As Global.Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As New Global.Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "选项数目应为数字。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control21(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = Me.__BuildControl__control22()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer7() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer7 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer7"
        container.ControlToValidate = "txtNum"
        container.ContainerId = "summary1"
        Me.__BuildControl__control21(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control23(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <table cellpadding=""0"" cellspacing=""0"" width=""99%"" border=""0"" align=""center"" class=""tab1"">" & vbCrLf & "                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As TextBox
        Dim textBox As New TextBox()
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtValue"
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As TextBox
        Dim textBox As New TextBox()
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtTitle"
        textBox.Width = New Unit(50.0R, UnitType.Percentage)
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control24(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(253948, 273, False))
        Dim valueBox As TextBox = Me.__BuildControl__control25()
        parser.AddParsedSubObject(valueBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(254221, 379, False))
        Dim titleBox As TextBox = Me.__BuildControl__control26()
        parser.AddParsedSubObject(titleBox)
        parser.AddParsedSubObject(New LiteralControl("<span id=""txtTitleTip""" & vbCrLf & "                                        class=""msgNone""> 选项显示名称</span>" & vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control27(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </table>" & vbCrLf & "                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrowsList() As Repeater
        Dim repeater As New Repeater()
        rowsList = repeater
        repeater.TemplateControl = Me
        repeater.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control23))
        repeater.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control24))
        repeater.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control27))
        repeater.ID = "rowsList"
        Return repeater
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnOk() As Global.Tordevik.Control.Button
        Dim button As New Global.Tordevik.Control.Button()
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
    Private Function __BuildControlbtnBack() As Global.Tordevik.Control.Button
        Dim button As New Global.Tordevik.Control.Button()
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
    Private Function __BuildControlsummary1() As Global.Tordevik.Control.Validator.ValidatorSummary
        Dim summary As New Global.Tordevik.Control.Validator.ValidatorSummary()
        summary1 = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "summary1"
        Return summary
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim questionTitleBox As TextBox = Me.__BuildControltxtQuestionTitle()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(questionTitleBox)
        Dim questionTitleTipSpan As HtmlGenericControl = Me.__BuildControltxtQuestionTitleTip()
        parser.AddParsedSubObject(questionTitleTipSpan)
        Dim questionTitleValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer2()
        parser.AddParsedSubObject(questionTitleValidator)
        Dim showOrderBox As TextBox = Me.__BuildControltxtShowOrder()
        parser.AddParsedSubObject(showOrderBox)
        Dim showOrderTipSpan As HtmlGenericControl = Me.__BuildControltxtShowOrderTip()
        parser.AddParsedSubObject(showOrderTipSpan)
        Dim showOrderValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer1()
        parser.AddParsedSubObject(showOrderValidator)
        Dim isEnableList As RadioButtonList = Me.__BuildControlrblIsEnable()
        parser.AddParsedSubObject(isEnableList)
        Dim questionTypeList As DropDownList = Me.__BuildControldplQuestionType()
        parser.AddParsedSubObject(questionTypeList)
        Dim questionTypeTipSpan As HtmlGenericControl = Me.__BuildControldplQuestionTypeTip()
        parser.AddParsedSubObject(questionTypeTipSpan)
        Dim directoryList As DropDownList = Me.__BuildControldplDirectory()
        parser.AddParsedSubObject(directoryList)
        Dim widthBox As TextBox = Me.__BuildControltxtWidth()
        parser.AddParsedSubObject(widthBox)
        Dim widthTipSpan As HtmlGenericControl = Me.__BuildControltxtWidthTip()
        parser.AddParsedSubObject(widthTipSpan)
        Dim widthValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer4()
        parser.AddParsedSubObject(widthValidator)
        Dim heightBox As TextBox = Me.__BuildControltxtHeight()
        parser.AddParsedSubObject(heightBox)
        Dim heightTipSpan As HtmlGenericControl = Me.__BuildControltxtHeightTip()
        parser.AddParsedSubObject(heightTipSpan)
        Dim heightValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer5()
        parser.AddParsedSubObject(heightValidator)
        Dim numBox As TextBox = Me.__BuildControltxtNum()
        parser.AddParsedSubObject(numBox)
        Dim setButton As Button = Me.__BuildControlbtnSet()
        parser.AddParsedSubObject(setButton)
        Dim numTipSpan As HtmlGenericControl = Me.__BuildControltxtNumTip()
        parser.AddParsedSubObject(numTipSpan)
        Dim numValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer7()
        parser.AddParsedSubObject(numValidator)
        Dim rowsRepeater As Repeater = Me.__BuildControlrowsList()
        parser.AddParsedSubObject(rowsRepeater)
        Dim okButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnOk()
        parser.AddParsedSubObject(okButton)
        Dim backButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsummary1()
        parser.AddParsedSubObject(summary)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent2))
    End Sub

    Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        Me.WriteUTF8ResourceString(__w, 254600, 306, False)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    排序序号" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    是否启用" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(6).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 254906, 310, False)
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(8).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 255216, 268, False)
        parameterContainer.Controls(9).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 255484, 359, False)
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
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr id=""setNum"" style=""display: none;"">" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    设置选项数目" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(16).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(17).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(18).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(19).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr id=""dataRows"" style=""display: none;"">" & vbCrLf & "                <td colspan=""2"">" & vbCrLf & "                    ")
        parameterContainer.Controls(20).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
        parameterContainer.Controls(21).RenderControl(__w)
        __w.Write(vbCrLf & "            &nbsp;" & vbCrLf & "            ")
        parameterContainer.Controls(22).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
        parameterContainer.Controls(23).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 255843, 303, True)
        __w.Write(dplQuestionType.ClientID)
        Me.WriteUTF8ResourceString(__w, 256146, 1121, True)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_survey_surveyitemadd_aspx)
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        Me.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -973172910
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
