Option Strict On
Option Explicit On

Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_news_addnewstag_aspx
    Inherits Global.Tordevik.Web.Manage.News.addnewstag
    Implements Global.System.Web.SessionState.IRequiresSessionState, Global.System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/admin/News/addnewstag.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/News/addnewstag.aspx"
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
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt;<a href=""newstaglist.aspx"">关键字管理</a> &gt; 新增关键字" & vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtName() As Global.Tordevik.Control.TextBox
        Dim nameBox As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        txtName = nameBox
        nameBox.TemplateControl = Me
        nameBox.ApplyStyleSheetSkin(Me)
        nameBox.ID = "txtName"
        nameBox.MaxLength = 50
        Return nameBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtNameTip() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim nameTip As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtNameTip = nameTip
        nameTip.TemplateControl = Me
        nameTip.ID = "txtNameTip"
        Return nameTip
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Global.Tordevik.Control.Validator.InputStringClientValidator
        Dim stringValidator As Global.Tordevik.Control.Validator.InputStringClientValidator = New Global.Tordevik.Control.Validator.InputStringClientValidator()
        stringValidator.ErrorMessage = "关键字不能为空。"
        Return stringValidator
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As Global.Tordevik.Control.Validator.AjaxClientValidator
        Dim ajaxValidator As Global.Tordevik.Control.Validator.AjaxClientValidator = New Global.Tordevik.Control.Validator.AjaxClientValidator()
        ajaxValidator.ErrorMessage = "关键字已存在"
        ajaxValidator.Url = "../service/newstag.asmx/TagNameIsExists"
        ajaxValidator.Callback = "checkfun"
        ajaxValidator.BeforeAjaxCall = "beforeAjaxCall"
        Return ajaxValidator
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim stringValidator As Global.Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control3()
        __ctrl.Add(stringValidator)
        Dim ajaxValidator As Global.Tordevik.Control.Validator.AjaxClientValidator = Me.__BuildControl__control4()
        __ctrl.Add(ajaxValidator)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim container As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer1 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer1"
        container.ControlToValidate = "txtName"
        container.Nullable = False
        container.ContainerId = "sumSiteSetting"
        Me.__BuildControl__control2(container.Validators)
        Return container
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtShowOrder() As Global.Tordevik.Control.TextBox
        Dim orderBox As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        txtShowOrder = orderBox
        orderBox.TemplateControl = Me
        orderBox.ApplyStyleSheetSkin(Me)
        orderBox.ID = "txtShowOrder"
        orderBox.Text = "0"
        Return orderBox
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtShowOrderTip() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim orderTip As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtShowOrderTip = orderTip
        orderTip.TemplateControl = Me
        orderTip.ID = "txtShowOrderTip"
        Return orderTip
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As Global.Tordevik.Control.Validator.InputNumberClientValidator
        Dim numberValidator As Global.Tordevik.Control.Validator.InputNumberClientValidator = New Global.Tordevik.Control.Validator.InputNumberClientValidator()
        numberValidator.ErrorMessage = "权重应为数字。"
        Return numberValidator
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control5(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim numberValidator As Global.Tordevik.Control.Validator.InputNumberClientValidator = Me.__BuildControl__control6()
        __ctrl.Add(numberValidator)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer2() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim container As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer2 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer2"
        container.Description = "数值越大越靠前。"
        container.ControlToValidate = "txtShowOrder"
        container.ContainerId = "sumSiteSetting"
        Me.__BuildControl__control5(container.Validators)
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
        Dim nameBox As Global.Tordevik.Control.TextBox = Me.__BuildControltxtName()
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(nameBox)
        Dim nameTip As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtNameTip()
        parser.AddParsedSubObject(nameTip)
        Dim nameContainer As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer1()
        parser.AddParsedSubObject(nameContainer)
        Dim orderBox As Global.Tordevik.Control.TextBox = Me.__BuildControltxtShowOrder()
        parser.AddParsedSubObject(orderBox)
        Dim orderTip As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtShowOrderTip()
        parser.AddParsedSubObject(orderTip)
        Dim orderContainer As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer2()
        parser.AddParsedSubObject(orderContainer)
        Dim saveButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        Dim backButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsumSiteSetting()
        parser.AddParsedSubObject(summary)
        __ctrl.SetRenderMethodDelegate(New Global.System.Web.UI.RenderMethod(AddressOf Me.__RenderContent2))
    End Sub

    Private Sub __RenderContent2(ByVal __w As Global.System.Web.UI.HtmlTextWriter, ByVal parameterContainer As Global.System.Web.UI.Control)
        Me.WriteUTF8ResourceString(__w, 51434, 283, False)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & vbCrLf & "                    <script type=""text/javascript"">" & vbCrLf & "                        function beforeAjaxCall() {" & vbCrLf & "                            var tagName = $(""#")
        __w.Write(txtName.ClientID)
        Me.WriteUTF8ResourceString(__w, 51717, 744, False)
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "            ")
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
        parameterContainer.Controls(8).RenderControl(__w)
        __w.Write(vbCrLf)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_news_addnewstag_aspx)
        __ctrl.MasterPageFile = "../form.master"
        Me.InitializeCulture()
        Me.AddContentTemplate("navigator", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("content", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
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
        Return 1329033242
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
