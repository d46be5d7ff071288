' Builds the admin page for creating a point card, filling the form.master layout with a
' breadcrumb and an input form. The constructor prepares a string resource and a file dependency
' list once and shares them across instances. FrameworkInitialize then points the page at that
' resource, builds the control tree and registers the dependencies. Each text input is paired with
' a tip span and a validator container, which names its input by ID and the shared summary by
' ContainerId. Each builder for a control with an ID stores it in the inherited field of the same
' name before returning it, so base-class code such as the button handlers works with the
' instances on the page.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
''' <summary>
''' Inherits the cardcreat code-behind, which supplies btnSave_Click and btnBack_Click.
''' IRequiresSessionState gives requests to this page read and write session access, and
''' IHttpHandler lets the page serve a request itself through ProcessRequest.
''' </summary>
Public Class admin_pointcard_cardcreat_aspx
    Inherits Tordevik.Web.Manage.PointCard.cardcreat
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by all instances of the page: the first constructor run sets it to True, so later
    ''' instances reuse the resource and dependency objects instead of reading them again.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Read once in the constructor, then handed to SetStringResourcePointer on every request
    ''' before the tree is built.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped list of four paths (this page, two master files and one user control), registered
    ''' through AddWrappedFileDependencies each time the page initializes.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Set on every instance, outside the shared check, so each page object carries its own
        ' path even when initialization has already run.
        MyBase.AppRelativeVirtualPath = "~/admin/PointCard/cardcreat.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' New String(3) gives the upper bound, not the length, so the array has four slots,
            ' indexes 0 to 3, one for each path below.
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/PointCard/cardcreat.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' The cast is unconditional, so a profile object of another type would throw
    ''' InvalidCastException here.
    ''' </summary>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Returns the application object that is handling the current request.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;<a href=""cardlist.aspx"">点卡管理</a> &gt; 新增点卡" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldrpCardType() As DropDownList
        Dim dropDownList As DropDownList = New DropDownList()
        drpCardType = dropDownList
        dropDownList.TemplateControl = Me
        dropDownList.ApplyStyleSheetSkin(Me)
        dropDownList.ID = "drpCardType"
        dropDownList.DataTextField = "CardTypeName"
        dropDownList.DataValueField = "CardTypeId"
        Return dropDownList
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldrpScoreType() As DropDownList
        Dim dropDownList As DropDownList = New DropDownList()
        drpScoreType = dropDownList
        dropDownList.TemplateControl = Me
        dropDownList.ApplyStyleSheetSkin(Me)
        dropDownList.ID = "drpScoreType"
        Return dropDownList
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtGuid() As Tordevik.Control.TextBox
        Dim textBox As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        txtGuid = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtGuid"
        textBox.MaxLength = 50
        Return textBox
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
    Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = New Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "点卡序号不能为空，中英文字符均可。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer1 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer1"
        ' ControlToValidate is matched by ID string, so it must stay equal to the ID set in
        ' __BuildControltxtGuid.
        container.ControlToValidate = "txtGuid"
        ' ContainerId must equal the ID given to the summary in __BuildControlsumSiteSetting.
        ' Renaming either one breaks the link between this field's checks and the summary.
        container.ContainerId = "sumSiteSetting"
        ' The validators are added only after the ID and links are set, so the container is fully
        ' configured before it gets its checks.
        __BuildControl__control2(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPwd() As Tordevik.Control.TextBox
        Dim textBox As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        txtPwd = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtPwd"
        textBox.MaxLength = 50
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPwdTip() As HtmlGenericControl
        Dim span As HtmlGenericControl = New HtmlGenericControl("span")
        txtPwdTip = span
        span.TemplateControl = Me
        span.ID = "txtPwdTip"
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = New Tordevik.Control.Validator.InputStringClientValidator()
        ' Message for the password: it may not be empty, and Chinese or English characters are
        ' allowed.
        validator.ErrorMessage = "点卡密码不能为空，中英文字符均可。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control5()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer2() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer2 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer2"
        ' Must stay equal to the txtPwd ID set in __BuildControltxtPwd.
        container.ControlToValidate = "txtPwd"
        container.ContainerId = "sumSiteSetting"
        __BuildControl__control4(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtMoney() As Tordevik.Control.TextBox
        Dim textBox As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        txtMoney = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtMoney"
        textBox.MaxLength = 50
        ' "10" appears on first display; on a postback, the posted text replaces it.
        textBox.Text = "10"
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtMoneyTip() As HtmlGenericControl
        Dim span As HtmlGenericControl = New HtmlGenericControl("span")
        txtMoneyTip = span
        span.TemplateControl = Me
        span.ID = "txtMoneyTip"
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = New Tordevik.Control.Validator.InputNumberClientValidator()
        ' The message says the sale price must be a number of 0 or more. The points message in
        ' __BuildControl__control9 says points must be above 0, so zero is described as allowed
        ' only for the price.
        validator.ErrorMessage = "出售金额不能为空，只能为大于等于0的数字。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control7()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer3() As Tordevik.Control.Validator.ValidatorContainer
        ' Container for txtMoney, using a number validator instead of a string validator.
        Dim container As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer3 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer3"
        ' Must stay equal to the txtMoney ID set in __BuildControltxtMoney.
        container.ControlToValidate = "txtMoney"
        container.ContainerId = "sumSiteSetting"
        __BuildControl__control6(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPoint() As Tordevik.Control.TextBox
        Dim textBox As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        txtPoint = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtPoint"
        textBox.MaxLength = 50
        ' Default of 100 points on first display; on a postback, the posted value wins.
        textBox.Text = "100"
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPointTip() As HtmlGenericControl
        Dim span As HtmlGenericControl = New HtmlGenericControl("span")
        txtPointTip = span
        span.TemplateControl = Me
        span.ID = "txtPointTip"
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = New Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "充值点数应为大于0的数字。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control9()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer4() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer4 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer4"
        ' Must stay equal to the txtPoint ID set in __BuildControltxtPoint.
        container.ControlToValidate = "txtPoint"
        container.ContainerId = "sumSiteSetting"
        __BuildControl__control8(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As ListItem
        ' Status option posting "0", labelled 正常 (normal).
        Dim item As ListItem = New ListItem()
        item.Value = "0"
        item.Text = "正常"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As ListItem
        ' Status option posting "1", labelled 锁定 (locked).
        Dim item As ListItem = New ListItem()
        item.Value = "1"
        item.Text = "锁定"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As ListItemCollection)
        ' The order of the adds sets the display order, normal then locked. No item is marked
        ' selected here, so neither radio button starts checked.
        Dim normalItem As ListItem = __BuildControl__control11()
        __ctrl.Add(normalItem)
        Dim lockedItem As ListItem = __BuildControl__control12()
        __ctrl.Add(lockedItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlradBtnLstIsLock() As RadioButtonList
        Dim radioList As RadioButtonList = New RadioButtonList()
        radBtnLstIsLock = radioList
        radioList.TemplateControl = Me
        radioList.ApplyStyleSheetSkin(Me)
        radioList.ID = "radBtnLstIsLock"
        ' With two columns and two items, both buttons share one line; Flow layout renders them
        ' inside spans instead of a table.
        radioList.RepeatColumns = 2
        radioList.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control10(radioList.Items)
        Return radioList
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtExpireDate() As TextBox
        Dim textBox As TextBox = New TextBox()
        txtExpireDate = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtExpireDate"
        ' Fixed at 160 pixels, wide enough for the full date-and-time text the picker writes.
        textBox.Width = New Unit(160.0R, UnitType.Pixel)
        textBox.CssClass = "Wdate"
        ' On focus, client script calls WdatePicker with clearing disabled and typing blocked. The
        ' value is filled in the yyyy-MM-dd HH:mm:ss pattern, so the server receives text in that
        ' shape.
        DirectCast(textBox, IAttributeAccessor).SetAttribute("onfocus", "WdatePicker({isShowClear:false,readOnly:true,dateFmt:'yyyy-MM-dd HH:mm:ss'})")
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Tordevik.Control.Button
        Dim button As Tordevik.Control.Button = New Tordevik.Control.Button()
        btnSave = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnSave"
        ' Client validation is on for the submit button, so the four containers' checks apply when
        ' saving.
        button.EnableClientValidate = True
        button.Text = "提 交"
        ' Removing the handler before adding it leaves exactly one subscription, even if
        ' btnSave_Click was already attached, so one click never runs the save twice.
        RemoveHandler button.Click, AddressOf MyBase.btnSave_Click
        AddHandler button.Click, AddressOf MyBase.btnSave_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Tordevik.Control.Button
        Dim button As Tordevik.Control.Button = New Tordevik.Control.Button()
        btnBack = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnBack"
        ' Client validation is off here, so going back is not blocked by empty or invalid fields;
        ' this is the only setting besides ID, text and handler that differs from btnSave.
        button.EnableClientValidate = False
        button.Text = "返 回"
        RemoveHandler button.Click, AddressOf MyBase.btnBack_Click
        AddHandler button.Click, AddressOf MyBase.btnBack_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlsumSiteSetting() As Tordevik.Control.Validator.ValidatorSummary
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = New Tordevik.Control.Validator.ValidatorSummary()
        sumSiteSetting = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "sumSiteSetting"
        Return summary
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The opening markup is a slice of the shared string resource, given by offset and length,
        ' which is why the resource pointer must already be set.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(575240, 283, False))
        Dim cardTypeList As DropDownList = __BuildControldrpCardType()
        parser.AddParsedSubObject(cardTypeList)
        ' The score type label (充值对应积分类型) sits in the same cell as the card type list, so both
        ' lists share one table row.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    &nbsp;&nbsp;充值对应积分类型" & vbCrLf & "                    "))
        Dim scoreTypeList As DropDownList = __BuildControldrpScoreType()
        parser.AddParsedSubObject(scoreTypeList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""20%"" class=""textright"">" & vbCrLf & "                    卡号" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim guidBox As Tordevik.Control.TextBox = __BuildControltxtGuid()
        parser.AddParsedSubObject(guidBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim guidTip As HtmlGenericControl = __BuildControltxtGuidTip()
        parser.AddParsedSubObject(guidTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim guidContainer As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(guidContainer)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""20%"" class=""textright"">" & vbCrLf & "                    密码" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim pwdBox As Tordevik.Control.TextBox = __BuildControltxtPwd()
        parser.AddParsedSubObject(pwdBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim pwdTip As HtmlGenericControl = __BuildControltxtPwdTip()
        parser.AddParsedSubObject(pwdTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim pwdContainer As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer2()
        parser.AddParsedSubObject(pwdContainer)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""20%"" class=""textright"">" & vbCrLf & "                    出售金额" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim moneyBox As Tordevik.Control.TextBox = __BuildControltxtMoney()
        parser.AddParsedSubObject(moneyBox)
        ' 元 is the currency unit shown between the amount box and its tip span.
        parser.AddParsedSubObject(New LiteralControl("元 "))
        Dim moneyTip As HtmlGenericControl = __BuildControltxtMoneyTip()
        parser.AddParsedSubObject(moneyTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim moneyContainer As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer3()
        parser.AddParsedSubObject(moneyContainer)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""20%"" class=""textright"">" & vbCrLf & "                    充值点数" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim pointBox As Tordevik.Control.TextBox = __BuildControltxtPoint()
        parser.AddParsedSubObject(pointBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim pointTip As HtmlGenericControl = __BuildControltxtPointTip()
        parser.AddParsedSubObject(pointTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim pointContainer As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer4()
        parser.AddParsedSubObject(pointContainer)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""20%"" class=""textright"">" & vbCrLf & "                    状态" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim lockList As RadioButtonList = __BuildControlradBtnLstIsLock()
        parser.AddParsedSubObject(lockList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""20%"" class=""textright"">" & vbCrLf & "                    到期时间" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim expireDateBox As TextBox = __BuildControltxtExpireDate()
        parser.AddParsedSubObject(expireDateBox)
        ' Closes the table and opens the submitWrap div that holds both buttons.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
        Dim saveButton As Tordevik.Control.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        ' Closes the wrapper divs, so the summary renders outside and below the form.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumSiteSetting()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_pointcard_cardcreat_aspx)
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        ' Culture is initialized here, before the content templates are registered.
        Me.InitializeCulture()
        ' The keys "navigator" and "content" must match placeholder IDs in the master page, which
        ' runs these builders when it instantiates the templates.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        ' Only line-break literals sit directly under the page; all visible markup comes through
        ' the two content templates.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' The string resource pointer must be set before the control tree is built, because the
        ' literal added in __BuildControlContent2 reads its markup from that resource. File
        ' dependencies are added last, once the tree exists.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 522564467
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
