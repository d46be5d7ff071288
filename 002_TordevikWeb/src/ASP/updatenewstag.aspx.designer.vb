Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_news_updatenewstag_aspx
    Inherits Global.Tordevik.Web.Manage.News.updatenewstag
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/admin/News/updatenewstag.aspx"
        If (admin_news_updatenewstag_aspx.__initialized = False) Then
            admin_news_updatenewstag_aspx.__stringResource = Me.ReadStringResource()
            Dim dependencies() As String
            ReDim dependencies(3)
            dependencies(0) = "~/admin/News/updatenewstag.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            admin_news_updatenewstag_aspx.__fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            admin_news_updatenewstag_aspx.__initialized = True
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

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt;<a href=""newstaglist.aspx"">关键字管理</a> &gt; 修改关键字" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtName() As Global.Tordevik.Control.TextBox
        Dim nameBox As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        Me.txtName = nameBox
        nameBox.TemplateControl = Me
        nameBox.ApplyStyleSheetSkin(Me)
        nameBox.ID = "txtName"
        nameBox.MaxLength = 50
        Return nameBox
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtNameOld() As System.Web.UI.WebControls.HiddenField
        Dim oldNameField As System.Web.UI.WebControls.HiddenField = New System.Web.UI.WebControls.HiddenField()
        Me.txtNameOld = oldNameField
        oldNameField.TemplateControl = Me
        oldNameField.ID = "txtNameOld"
        Return oldNameField
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtNameTip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim nameTip As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        Me.txtNameTip = nameTip
        nameTip.TemplateControl = Me
        nameTip.ID = "txtNameTip"
        Return nameTip
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control3() As Global.Tordevik.Control.Validator.InputStringClientValidator
        Dim stringValidator As Global.Tordevik.Control.Validator.InputStringClientValidator = New Global.Tordevik.Control.Validator.InputStringClientValidator()
        stringValidator.ErrorMessage = "关键字不能为空"
        Return stringValidator
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control4() As Global.Tordevik.Control.Validator.AjaxClientValidator
        Dim ajaxValidator As Global.Tordevik.Control.Validator.AjaxClientValidator = New Global.Tordevik.Control.Validator.AjaxClientValidator()
        ajaxValidator.ErrorMessage = "关键字已存在"
        ajaxValidator.Url = "../service/newstag.asmx/TagNameIsExists"
        ajaxValidator.BeforeAjaxCall = "beforeAjaxCall"
        ajaxValidator.Callback = "checkfun"
        Return ajaxValidator
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control2(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim stringValidator As Global.Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control3()
        __ctrl.Add(stringValidator)
        Dim ajaxValidator As Global.Tordevik.Control.Validator.AjaxClientValidator = Me.__BuildControl__control4()
        __ctrl.Add(ajaxValidator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlValidatorContainer1() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim container As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer1 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer1"
        container.ControlToValidate = "txtName"
        container.ContainerId = "sumSiteSetting"
        Me.__BuildControl__control2(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtShowOrder() As Global.Tordevik.Control.TextBox
        Dim orderBox As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
        Me.txtShowOrder = orderBox
        orderBox.TemplateControl = Me
        orderBox.ApplyStyleSheetSkin(Me)
        orderBox.ID = "txtShowOrder"
        Return orderBox
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtShowOrderTip() As System.Web.UI.HtmlControls.HtmlGenericControl
        Dim orderTip As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("span")
        Me.txtShowOrderTip = orderTip
        orderTip.TemplateControl = Me
        orderTip.ID = "txtShowOrderTip"
        CType(orderTip, System.Web.UI.IAttributeAccessor).SetAttribute("class", "msgNormal")
        Return orderTip
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control6() As Global.Tordevik.Control.Validator.InputNumberClientValidator
        Dim numberValidator As Global.Tordevik.Control.Validator.InputNumberClientValidator = New Global.Tordevik.Control.Validator.InputNumberClientValidator()
        numberValidator.ErrorMessage = "权重只能为数字。"
        Return numberValidator
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control5(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim numberValidator As Global.Tordevik.Control.Validator.InputNumberClientValidator = Me.__BuildControl__control6()
        __ctrl.Add(numberValidator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlValidatorContainer2() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim container As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        Me.ValidatorContainer2 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer2"
        container.Description = "数字越大表示排序越靠前。"
        container.ControlToValidate = "txtShowOrder"
        container.ContainerId = "sumSiteSetting"
        Me.__BuildControl__control5(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnSave() As Global.Tordevik.Control.Button
        Dim saveButton As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
        Me.btnSave = saveButton
        saveButton.TemplateControl = Me
        saveButton.ApplyStyleSheetSkin(Me)
        saveButton.ID = "btnSave"
        saveButton.EnableClientValidate = True
        saveButton.Text = "提 交"
        RemoveHandler saveButton.Click, AddressOf MyBase.btnSave_Click
        AddHandler saveButton.Click, AddressOf MyBase.btnSave_Click
        Return saveButton
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnBack() As Global.Tordevik.Control.Button
        Dim backButton As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
        Me.btnBack = backButton
        backButton.TemplateControl = Me
        backButton.ApplyStyleSheetSkin(Me)
        backButton.ID = "btnBack"
        backButton.EnableClientValidate = False
        backButton.Text = "返 回"
        RemoveHandler backButton.Click, AddressOf MyBase.btnBack_Click
        AddHandler backButton.Click, AddressOf MyBase.btnBack_Click
        Return backButton
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlsumSiteSetting() As Global.Tordevik.Control.Validator.ValidatorSummary
        Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = New Global.Tordevik.Control.Validator.ValidatorSummary()
        Me.sumSiteSetting = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "sumSiteSetting"
        Return summary
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim nameBox As Global.Tordevik.Control.TextBox = Me.__BuildControltxtName()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(nameBox)
        Dim oldNameField As System.Web.UI.WebControls.HiddenField = Me.__BuildControltxtNameOld()
        parser.AddParsedSubObject(oldNameField)
        Dim nameTip As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtNameTip()
        parser.AddParsedSubObject(nameTip)
        Dim nameContainer As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer1()
        parser.AddParsedSubObject(nameContainer)
        Dim orderBox As Global.Tordevik.Control.TextBox = Me.__BuildControltxtShowOrder()
        parser.AddParsedSubObject(orderBox)
        Dim orderTip As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtShowOrderTip()
        parser.AddParsedSubObject(orderTip)
        Dim orderContainer As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer2()
        parser.AddParsedSubObject(orderContainer)
        Dim saveButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        Dim backButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsumSiteSetting()
        parser.AddParsedSubObject(summary)
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderContent2))
    End Sub

    Private Sub __RenderContent2(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        Me.WriteUTF8ResourceString(__w, 74114, 283, False)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(3).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 74397, 316, True)
        __w.Write(Me.txtNameOld.ClientID)
        __w.Write(""").val().trim();" & vbCrLf & "                        var tagName = $(""#")
        __w.Write(Me.txtName.ClientID)
        Me.WriteUTF8ResourceString(__w, 74713, 633, False)
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "            ")
        parameterContainer.Controls(8).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
        parameterContainer.Controls(9).RenderControl(__w)
        __w.Write(vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlTree(ByVal __ctrl As admin_news_updatenewstag_aspx)
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        Me.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(admin_news_updatenewstag_aspx.__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(admin_news_updatenewstag_aspx.__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return -948747313
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
