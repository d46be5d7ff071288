' Builds the add-category page of the e-book admin area. The navigator region holds a fixed
' breadcrumb. The content region holds a form with a parent label, category name, navigation text,
' display order and an enabled/disabled choice, followed by save and return buttons and a
' validation summary. Two validator containers check the name (required string) and the display
' order (number), and both report to the summary with ID "sumMenu". The constructor caches the
' string resource and the four-file dependency list in shared fields the first time it runs.
' FrameworkInitialize then sets the resource pointer, builds the tree and attaches the
' dependencies. Each builder assigns its control to the inherited field of the same name so the
' base class handlers see the same instances.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
Public Class admin_ebook_categoryadd_aspx
    Inherits Tordevik.Web.Manage.ebook.categoryadd
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Guards the one-time load; it stays false until the first constructor call has filled
    ''' __stringResource and __fileDependencies.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/ebook/categoryadd.aspx"
        If Not __initialized Then
            ' Read once; FrameworkInitialize hands it to the base class so the resource-based
            ' literal in the content region can read from it.
            __stringResource = MyBase.ReadStringResource()
            ' dependencies(3) declares four elements, indices 0 to 3, matching the four paths
            ' below.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/ebook/categoryadd.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            ' CType throws InvalidCastException when the context profile is some other type.
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The breadcrumb is static text plus a link back to categorylist.aspx, with no named
        ' controls in it.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt; <a href=""categorylist.aspx"">书籍分类管理</a> &gt; 新增分类" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlLiteralParent() As Literal
        Dim ctrl As New Literal()
        ' The field is set before the ID so the base class reaches the same instance that is
        ' placed in the tree; no text is set here.
        LiteralParent = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "LiteralParent"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCategoryName() As TextBox
        Dim ctrl As New TextBox()
        TextBoxCategoryName = ctrl
        ctrl.TemplateControl = Me
        ' A standard TextBox with the theme skin applied and a fixed 300-pixel width; no MaxLength
        ' is set on it.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "TextBoxCategoryName"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlTextBoxCategoryNameTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        TextBoxCategoryNameTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "TextBoxCategoryNameTip"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        ' Error text for an empty category name; this validator reaches ValidatorContainer1
        ' through __BuildControl__control2.
        validator.ErrorMessage = "分类名称不能为空。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        ' Like __BuildControl__control4 for the number check, this adds exactly one validator to
        ' the container's own collection.
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer1"
        ctrl.Width = New Unit(150.0, UnitType.Pixel)
        ' Both validator containers on this page report to the same summary, so "sumMenu" must
        ' match the ID set in __BuildControlsumMenu.
        ctrl.ContainerId = "sumMenu"
        ctrl.Nullable = False
        ctrl.Description = "分类名称不能为空。"
        ' Matched by ID string, so renaming TextBoxCategoryName means editing this value too.
        ctrl.ControlToValidate = "TextBoxCategoryName"
        __BuildControl__control2(ctrl.Validators)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtNaviPosition() As TextBox
        Dim ctrl As New TextBox()
        txtNaviPosition = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtNaviPosition"
        ' A free-text area with a relative width of 98% and a fixed height of 50 pixels; no
        ' validator is attached to it.
        ctrl.TextMode = TextBoxMode.MultiLine
        ctrl.Width = New Unit(98.0, UnitType.Percentage)
        ctrl.Height = New Unit(50.0, UnitType.Pixel)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtShowOrder() As TextBox
        Dim ctrl As New TextBox()
        txtShowOrder = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtShowOrder"
        ctrl.Width = New Unit(100.0, UnitType.Pixel)
        ' Starts at "0" so the number check has a valid value if the field is left untouched. Per
        ' the description on ValidatorContainer4, larger values sort later; for example, 0 comes
        ' before 10.
        ctrl.Text = "0"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtShowOrderTip() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        txtShowOrderTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtShowOrderTip"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As New Tordevik.Control.Validator.InputNumberClientValidator()
        ' Error text shown when the display order is not a number.
        validator.ErrorMessage = "显示顺序应为数字。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control5()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer4() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer4 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer4"
        ctrl.Width = New Unit(150.0, UnitType.Pixel)
        ctrl.ContainerId = "sumMenu"
        ctrl.Nullable = False
        ctrl.Description = "数字越大越靠后。"
        ' Targets txtShowOrder by its ID string, so both must change together.
        ctrl.ControlToValidate = "txtShowOrder"
        __BuildControl__control4(ctrl.Validators)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As ListItem
        Dim item As New ListItem()
        ' Value "0" stands for disabled and "1" for enabled; the selected item's value, not its
        ' text, is what the list reports.
        item.Value = "0"
        item.Text = "停用"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "启用"
        ' Enabled is preselected, so a new category defaults to "1" unless the user picks
        ' disabled.
        item.Selected = True
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As ListItemCollection)
        ' The order of Add sets the display order: disabled first at index 0, enabled second at
        ' index 1.
        Dim disabledItem As ListItem = __BuildControl__control7()
        __ctrl.Add(disabledItem)
        Dim enabledItem As ListItem = __BuildControl__control8()
        __ctrl.Add(enabledItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonListIsEnable() As RadioButtonList
        Dim ctrl As New RadioButtonList()
        RadioButtonListIsEnable = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadioButtonListIsEnable"
        ' Flow layout with horizontal direction renders the two choices side by side without a
        ' surrounding table.
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ctrl.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control6(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Tordevik.Control.Button
        Dim ctrl As New Tordevik.Control.Button()
        btnSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ' Client validation is on for saving with no ValidateGroup set; btnReturn below has it
        ' switched off.
        ctrl.EnableClientValidate = True
        ctrl.Text = "提 交"
        ' Removing then adding leaves a single subscription of btnSave_Click, even if the builder
        ' runs twice for the same instance, so one click raises the handler once.
        RemoveHandler ctrl.Click, AddressOf MyBase.btnSave_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnSave_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnReturn() As Tordevik.Control.Button
        Dim ctrl As New Tordevik.Control.Button()
        btnReturn = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnReturn"
        ctrl.EnableClientValidate = False
        ctrl.Text = "返 回"
        ' The same remove-then-add pattern keeps btnReturn_Click subscribed once.
        RemoveHandler ctrl.Click, AddressOf MyBase.btnReturn_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnReturn_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlsumMenu() As Tordevik.Control.Validator.ValidatorSummary
        Dim ctrl As New Tordevik.Control.Validator.ValidatorSummary()
        sumMenu = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "sumMenu"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The opening markup comes from the shared string resource by offset and length, so it
        ' relies on the pointer set in FrameworkInitialize.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(156376, 305, False))
        Dim parentLiteral As Literal = __BuildControlLiteralParent()
        parser.AddParsedSubObject(parentLiteral)
        ' Markup between controls closes one table row and opens the next; the order of these
        ' calls is the render order.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100"">" & vbCrLf & "                    分类名称" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim categoryNameBox As TextBox = __BuildControlTextBoxCategoryName()
        parser.AddParsedSubObject(categoryNameBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim categoryNameTip As HtmlGenericControl = __BuildControlTextBoxCategoryNameTip()
        parser.AddParsedSubObject(categoryNameTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim categoryNameValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(categoryNameValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    类别导航" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim naviPositionBox As TextBox = __BuildControltxtNaviPosition()
        parser.AddParsedSubObject(naviPositionBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    显示顺序" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim showOrderBox As TextBox = __BuildControltxtShowOrder()
        parser.AddParsedSubObject(showOrderBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim showOrderTip As HtmlGenericControl = __BuildControltxtShowOrderTip()
        parser.AddParsedSubObject(showOrderTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim showOrderValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer4()
        parser.AddParsedSubObject(showOrderValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    是否启用" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim isEnableList As RadioButtonList = __BuildControlRadioButtonListIsEnable()
        parser.AddParsedSubObject(isEnableList)
        ' Closes the table and opens the button wrapper, so the two buttons that follow render
        ' inside it.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
        Dim saveButton As Tordevik.Control.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim returnButton As Tordevik.Control.Button = __BuildControlbtnReturn()
        parser.AddParsedSubObject(returnButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
        ' The summary sits after the closing divs, outside the form wrapper; validators reach it
        ' by the ID "sumMenu", not by position.
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumMenu()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_ebook_categoryadd_aspx)
        __ctrl.Title = ""
        ' Resolved against ~/admin/ebook/, giving ~/admin/form.master, the same file listed second
        ' in the constructor's dependencies.
        __ctrl.MasterPageFile = "../form.master"
        Me.InitializeCulture()
        ' The keys must match content placeholder IDs in the master page; the builders are stored
        ' as delegates and only run when the master instantiates the templates.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        ' Only line breaks lie outside the content regions, since a page using a master page may
        ' hold only content controls and whitespace at top level.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Set before the tree is built so the resource-based literal in the content region has a
        ' resource to read.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        ' Attaches the four-path list wrapped once in the constructor and shared by every
        ' instance.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 107188411
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
