Option Strict On
Option Explicit On

Imports Tordevik.Web
Namespace Global.ASP
    Public Class admin_contentsurvey_contentitemadd_aspx
        Inherits Tordevik.Web.Manage.ContentSurvey.contentitemadd
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/admin/ContentSurvey/contentitemadd.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/ContentSurvey/contentitemadd.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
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
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; <a href=""contentlist.aspx"">内容调查选项管理</a> &gt;" & vbCrLf & "        新增内容调查选项</div>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtItemName() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            Me.txtItemName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtItemName"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtItemNameTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            Me.txtItemNameTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtItemNameTip"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
            validator.ErrorMessage = "选项名称不能为空。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control3()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer2() As Tordevik.Control.Validator.ValidatorContainer
            Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
            Me.ValidatorContainer2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ValidatorContainer2"
            ctrl.ContainerId = "summary1"
            ctrl.Nullable = False
            ctrl.ControlToValidate = "txtItemName"
            Me.__BuildControl__control2(ctrl.Validators)
            Return ctrl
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
        Private Function __BuildControlrblIsEnable() As System.Web.UI.WebControls.RadioButtonList
            Dim ctrl As New System.Web.UI.WebControls.RadioButtonList()
            Me.rblIsEnable = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "rblIsEnable"
            ctrl.RepeatDirection = System.Web.UI.WebControls.RepeatDirection.Horizontal
            ctrl.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
            Me.__BuildControl__control4(ctrl.Items)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtShowOrder() As System.Web.UI.WebControls.TextBox
            Dim ctrl As New System.Web.UI.WebControls.TextBox()
            Me.txtShowOrder = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtShowOrder"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtShowOrderTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            Me.txtShowOrderTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtShowOrderTip"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As Tordevik.Control.Validator.InputNumberClientValidator
            Dim validator As New Tordevik.Control.Validator.InputNumberClientValidator()
            validator.ErrorMessage = "显示顺序应为数字。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = Me.__BuildControl__control8()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
            Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
            Me.ValidatorContainer1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ValidatorContainer1"
            ctrl.ContainerId = "summary1"
            ctrl.Nullable = False
            ctrl.ControlToValidate = "txtShowOrder"
            ctrl.Description = "值越大越靠后"
            Me.__BuildControl__control7(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnOk() As Tordevik.Control.Button
            Dim ctrl As New Tordevik.Control.Button()
            Me.btnOk = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnOk"
            ctrl.EnableClientValidate = True
            ctrl.Text = "提 交"
            RemoveHandler ctrl.Click, AddressOf MyBase.btnOk_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnOk_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnBack() As Tordevik.Control.Button
            Dim ctrl As New Tordevik.Control.Button()
            Me.btnBack = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnBack"
            ctrl.Text = "返 回"
            RemoveHandler ctrl.Click, AddressOf MyBase.btnBack_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnBack_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlsummary1() As Tordevik.Control.Validator.ValidatorSummary
            Dim ctrl As New Tordevik.Control.Validator.ValidatorSummary()
            Me.summary1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "summary1"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(570778, 306, False))
            Dim itemNameBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtItemName()
            parser.AddParsedSubObject(itemNameBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim itemNameTip As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtItemNameTip()
            parser.AddParsedSubObject(itemNameTip)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim itemNameContainer As Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer2()
            parser.AddParsedSubObject(itemNameContainer)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    是否启用" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim isEnableList As System.Web.UI.WebControls.RadioButtonList = Me.__BuildControlrblIsEnable()
            parser.AddParsedSubObject(isEnableList)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                 " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    显示顺序" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim showOrderBox As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtShowOrder()
            parser.AddParsedSubObject(showOrderBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim showOrderTip As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtShowOrderTip()
            parser.AddParsedSubObject(showOrderTip)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim showOrderContainer As Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer1()
            parser.AddParsedSubObject(showOrderContainer)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
            Dim okButton As Tordevik.Control.Button = Me.__BuildControlbtnOk()
            parser.AddParsedSubObject(okButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "            &nbsp;" & vbCrLf & "            "))
            Dim backButton As Tordevik.Control.Button = Me.__BuildControlbtnBack()
            parser.AddParsedSubObject(backButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
            Dim summary As Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsummary1()
            parser.AddParsedSubObject(summary)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_contentsurvey_contentitemadd_aspx)
            __ctrl.MasterPageFile = "../form.master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            Me.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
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
            Return 1669114302
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
