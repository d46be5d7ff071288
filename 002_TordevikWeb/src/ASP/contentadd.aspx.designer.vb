Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_contentsurvey_contentadd_aspx
    Inherits Tordevik.Web.Manage.ContentSurvey.contentadd
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/ContentSurvey/contentadd.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/ContentSurvey/contentadd.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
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

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; <a href=""contentlist.aspx"">内容调查管理</a> &gt;" & vbCrLf & "        新增内容调查</div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSurveyName() As System.Web.UI.WebControls.TextBox
        Dim textBox As New System.Web.UI.WebControls.TextBox()
        txtSurveyName = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtSurveyName"
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSurveyNameTip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim span As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtSurveyNameTip = span
        span.TemplateControl = Me
        span.ID = "txtSurveyNameTip"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "调查名称不能为空。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer2() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer2 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer2"
        container.ContainerId = "summary1"
        container.Nullable = False
        container.ControlToValidate = "txtSurveyName"
        Me.__BuildControl__control2(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As System.Web.UI.WebControls.ListItem
        Dim item As New System.Web.UI.WebControls.ListItem()
        item.Value = "0"
        item.Selected = True
        item.Text = "是"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As System.Web.UI.WebControls.ListItem
        Dim item As New System.Web.UI.WebControls.ListItem()
        item.Value = "1"
        item.Text = "否"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
        Dim yesItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control5()
        __ctrl.Add(yesItem)
        Dim noItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control6()
        __ctrl.Add(noItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrblAllowMultiElection() As System.Web.UI.WebControls.RadioButtonList
        Dim list As New System.Web.UI.WebControls.RadioButtonList()
        rblAllowMultiElection = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "rblAllowMultiElection"
        list.RepeatDirection = System.Web.UI.WebControls.RepeatDirection.Horizontal
        list.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
        Me.__BuildControl__control4(list.Items)
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtMaxElectionCount() As System.Web.UI.WebControls.TextBox
        Dim textBox As New System.Web.UI.WebControls.TextBox()
        txtMaxElectionCount = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtMaxElectionCount"
        textBox.Text = "1"
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtMaxElectionCountTip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim span As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtMaxElectionCountTip = span
        span.TemplateControl = Me
        span.ID = "txtMaxElectionCountTip"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As New Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "最多可选项应为数字。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = Me.__BuildControl__control8()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer1 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer1"
        container.ContainerId = "summary1"
        container.Nullable = False
        container.ControlToValidate = "txtMaxElectionCount"
        Me.__BuildControl__control7(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtTemplate() As System.Web.UI.WebControls.TextBox
        Dim textBox As New System.Web.UI.WebControls.TextBox()
        txtTemplate = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtTemplate"
        textBox.Width = New System.Web.UI.WebControls.Unit(300.0R, System.Web.UI.WebControls.UnitType.Pixel)
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtTemplateTip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim span As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtTemplateTip = span
        span.TemplateControl = Me
        span.ID = "txtTemplateTip"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "调查模板不能为空。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control10()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer7() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer7 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer7"
        container.ContainerId = "summary1"
        container.Nullable = False
        container.ControlToValidate = "txtTemplate"
        Me.__BuildControl__control9(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As System.Web.UI.WebControls.ListItem
        Dim item As New System.Web.UI.WebControls.ListItem()
        item.Value = "0"
        item.Selected = True
        item.Text = "是"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As System.Web.UI.WebControls.ListItem
        Dim item As New System.Web.UI.WebControls.ListItem()
        item.Value = "1"
        item.Text = "否"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
        Dim yesItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control12()
        __ctrl.Add(yesItem)
        Dim noItem As System.Web.UI.WebControls.ListItem = Me.__BuildControl__control13()
        __ctrl.Add(noItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlrblIsEnable() As System.Web.UI.WebControls.RadioButtonList
        Dim list As New System.Web.UI.WebControls.RadioButtonList()
        rblIsEnable = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "rblIsEnable"
        list.RepeatDirection = System.Web.UI.WebControls.RepeatDirection.Horizontal
        list.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
        Me.__BuildControl__control11(list.Items)
        Return list
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnOk() As Tordevik.Control.Button
        Dim button As New Tordevik.Control.Button()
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
        Dim button As New Tordevik.Control.Button()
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
        Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
        summary1 = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "summary1"
        Return summary
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim surveyName As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtSurveyName()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(surveyName)
        Dim surveyNameTip As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtSurveyNameTip()
        parser.AddParsedSubObject(surveyNameTip)
        Dim surveyNameValidator As Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer2()
        parser.AddParsedSubObject(surveyNameValidator)
        Dim allowMultiElection As System.Web.UI.WebControls.RadioButtonList = Me.__BuildControlrblAllowMultiElection()
        parser.AddParsedSubObject(allowMultiElection)
        Dim maxElectionCount As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtMaxElectionCount()
        parser.AddParsedSubObject(maxElectionCount)
        Dim maxElectionCountTip As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtMaxElectionCountTip()
        parser.AddParsedSubObject(maxElectionCountTip)
        Dim maxElectionCountValidator As Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer1()
        parser.AddParsedSubObject(maxElectionCountValidator)
        Dim template As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtTemplate()
        parser.AddParsedSubObject(template)
        Dim templateTip As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtTemplateTip()
        parser.AddParsedSubObject(templateTip)
        Dim templateValidator As Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer7()
        parser.AddParsedSubObject(templateValidator)
        Dim isEnable As System.Web.UI.WebControls.RadioButtonList = Me.__BuildControlrblIsEnable()
        parser.AddParsedSubObject(isEnable)
        Dim okButton As Tordevik.Control.Button = Me.__BuildControlbtnOk()
        parser.AddParsedSubObject(okButton)
        Dim backButton As Tordevik.Control.Button = Me.__BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsummary1()
        parser.AddParsedSubObject(summary)
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderContent2))
    End Sub

    Private Sub __RenderContent2(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        MyBase.WriteUTF8ResourceString(__w, 571990, 307, False)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    是否允许多选" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(3).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 572297, 329, False)
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                     ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "             <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                   调查模板" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "                    <img alt=""选择调查模板"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectTemplateFile()"" />" & vbCrLf & "                    ")
        parameterContainer.Controls(8).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(9).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    是否启用" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(10).RenderControl(__w)
        __w.Write(vbCrLf & "                   " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
        parameterContainer.Controls(11).RenderControl(__w)
        __w.Write(vbCrLf & "            &nbsp;" & vbCrLf & "            ")
        parameterContainer.Controls(12).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
        parameterContainer.Controls(13).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 572626, 270, False)
        __w.Write(txtTemplate.ClientID)
        __w.Write(""").value = values;" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_contentsurvey_contentadd_aspx)
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1961038853
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
