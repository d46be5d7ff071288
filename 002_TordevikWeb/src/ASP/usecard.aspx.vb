' Builds the admin page that recharges a point card into a user's account. It uses the same
' construction path as the card type page: shared resource and dependency fields are filled on the
' first construction, then FrameworkInitialize sets the resource pointer, builds the tree and
' registers the dependencies. The "content" template adds nine child controls: card number,
' password, user name with its tip and validators, reason, save, back and summary. It then
' replaces normal child rendering with __RenderContent2. That method writes the surrounding markup
' and a client-side script itself, and renders each child by its index.
Imports Tordevik.Web
Imports Tordevik.Control
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
''' <summary>
''' IRequiresSessionState gives the base class's handlers access to session state.
''' </summary>
Public Class admin_pointcard_usecard_aspx
    Inherits Tordevik.Web.Manage.PointCard.usercard
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' The flag turns true only after the first constructor fills the two shared fields below.
    ''' Later instances skip that work.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/PointCard/usecard.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' The bound of 3 gives four entries, 0 to 3.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/PointCard/usecard.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Shadows ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The relative link resolves to ~/admin/PointCard/cardlist.aspx.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;<a href=""cardlist.aspx"">点卡管理</a> &gt; 点卡充值" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtCardGuid() As Tordevik.Control.TextBox
        Dim textBox As New Tordevik.Control.TextBox()
        txtCardGuid = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtCardGuid"
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtCardPwd() As Tordevik.Control.TextBox
        Dim textBox As New Tordevik.Control.TextBox()
        txtCardPwd = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtCardPwd"
        ' Password mode makes the browser mask what is typed into the card password.
        textBox.TextMode = System.Web.UI.WebControls.TextBoxMode.Password
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtUserName() As Tordevik.Control.TextBox
        Dim textBox As New Tordevik.Control.TextBox()
        txtUserName = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtUserName"
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtUserNameTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        txtUserNameTip = span
        span.TemplateControl = Me
        span.ID = "txtUserNameTip"
        Return span
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "请填写要充值的用户名"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As Tordevik.Control.Validator.AjaxClientValidator
        Dim validator As New Tordevik.Control.Validator.AjaxClientValidator()
        validator.ErrorMessage = "用户名不存在"
        ' The relative Url is paired with BeforeAjaxCall. That string must equal the name of the
        ' JavaScript function that __RenderContent2 writes into the page.
        validator.Url = "../service/user.asmx/CheckUsernameIsExists"
        validator.BeforeAjaxCall = "beforeAjaxCall"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        ' The non-empty check is added to the collection before the existence check.
        Dim inputValidator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control3()
        __ctrl.Add(inputValidator)
        Dim ajaxValidator As Tordevik.Control.Validator.AjaxClientValidator = __BuildControl__control4()
        __ctrl.Add(ajaxValidator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer1 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer1"
        container.ContainerId = "sumSiteSetting"
        container.Nullable = False
        ' Description gives the hint text for the user name. Nullable False makes the field
        ' required.
        container.Description = "请填写要充值的用户名。"
        ' Must match the ID "txtUserName" set in __BuildControltxtUserName. ContainerId must
        ' likewise match the summary's ID, "sumSiteSetting".
        container.ControlToValidate = "txtUserName"
        __BuildControl__control2(container.Validators)
        Return container
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtReason() As Tordevik.Control.TextBox
        Dim textBox As New Tordevik.Control.TextBox()
        txtReason = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtReason"
        textBox.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
        textBox.Width = New System.Web.UI.WebControls.Unit(480.0R, System.Web.UI.WebControls.UnitType.Pixel)
        textBox.Rows = 5
        ' This text only pre-fills the reason box; an admin can overwrite it. It reads
        ' "Administrator-assisted recharge card top-up."
        textBox.Text = "管理员协助充值卡充值。"
        Return textBox
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Tordevik.Control.Button
        Dim button As New Tordevik.Control.Button()
        btnSave = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnSave"
        button.EnableClientValidate = True
        button.Text = "提 交"
        ' Remove-then-add leaves exactly one subscription to btnSave_Click.
        RemoveHandler button.Click, AddressOf MyBase.btnSave_Click
        AddHandler button.Click, AddressOf MyBase.btnSave_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Tordevik.Control.Button
        Dim button As New Tordevik.Control.Button()
        btnBack = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnBack"
        ' Client validation is off, so Back works even when the user name is empty or unknown.
        button.EnableClientValidate = False
        button.Text = "返 回"
        RemoveHandler button.Click, AddressOf MyBase.btnBack_Click
        AddHandler button.Click, AddressOf MyBase.btnBack_Click
        Return button
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsumSiteSetting() As Tordevik.Control.Validator.ValidatorSummary
        Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
        sumSiteSetting = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "sumSiteSetting"
        Return summary
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        ' The add order fixes the child indexes used in __RenderContent2: 0 card number, 1
        ' password, 2 user name, 3 tip, 4 validator container, 5 reason, 6 save, 7 back, 8
        ' summary. Inserting a control, say before the reason box, shifts every later index. The
        ' render method would then draw the wrong control in each slot.
        Dim cardGuidBox As Tordevik.Control.TextBox = __BuildControltxtCardGuid()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(cardGuidBox)
        Dim cardPwdBox As Tordevik.Control.TextBox = __BuildControltxtCardPwd()
        parser.AddParsedSubObject(cardPwdBox)
        Dim userNameBox As Tordevik.Control.TextBox = __BuildControltxtUserName()
        parser.AddParsedSubObject(userNameBox)
        Dim userNameTip As HtmlGenericControl = __BuildControltxtUserNameTip()
        parser.AddParsedSubObject(userNameTip)
        Dim container As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(container)
        Dim reasonBox As Tordevik.Control.TextBox = __BuildControltxtReason()
        parser.AddParsedSubObject(reasonBox)
        Dim saveButton As Tordevik.Control.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumSiteSetting()
        parser.AddParsedSubObject(summary)
        ' With this delegate set, the children are not rendered in the usual way. Static markup
        ' exists only in __RenderContent2, so layout changes belong there.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent2))
    End Sub

    ''' <summary>
    ''' Writes the container's markup directly and calls RenderControl on each child by index. The
    ''' order of indexes is 0, 1, 2, 3, 4, then 5 after the script, then 6, 7 and 8.
    ''' </summary>
    Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        ' The opening markup comes from the string resource, which is valid only after
        ' FrameworkInitialize sets the pointer.
        MyBase.WriteUTF8ResourceString(__w, 574331, 277, False)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""20%"" class=""textright"">" & vbCrLf & "                    密码" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""20%"" class=""textright"">" & vbCrLf & "                    充值到" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(4).RenderControl(__w)
        ' Starts a script with the function beforeAjaxCall, whose name the AJAX validator refers
        ' to. The jQuery selector is left open so the next line can add the ID.
        __w.Write(vbCrLf & vbCrLf & "                    <script type=""text/javascript"">" & vbCrLf & "                         " & vbCrLf & "                        function beforeAjaxCall() {" & vbCrLf & "                            " & vbCrLf & "                            var username = $(""#")
        ' ClientID is the ID the text box actually renders with inside the master page's naming
        ' containers. Writing "txtUserName" here would not match that element.
        __w.Write(txtUserName.ClientID)
        ' The rest of the script and the markup up to the reason box continue from the string
        ' resource.
        MyBase.WriteUTF8ResourceString(__w, 574608, 632, False)
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "            ")
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
        ' The summary renders last, after the closing div, so validation messages appear below the
        ' form.
        parameterContainer.Controls(8).RenderControl(__w)
        __w.Write(vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_pointcard_usecard_aspx)
        ' This resolves from ~/admin/PointCard/ to ~/admin/form.master, the file registered as a
        ' dependency.
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        ' The placeholder keys must match the IDs in the master page. The content builder also
        ' sets the custom render delegate.
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' WriteUTF8ResourceString in __RenderContent2 reads through this pointer, so it must be
        ' set before the page renders.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 372629666
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Only forwards the request to the base page.
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
