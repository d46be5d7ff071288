' Builds the page at ~/admin/Menu/updateshortcut.aspx on top of the updateshortcut base class,
' which supplies ReturnUrl and the btnOk_Click and btnReturn_Click handlers. FrameworkInitialize
' hands the page its string resource, then __BuildControlTree sets the master page and registers
' two content templates. One writes a breadcrumb. The other lays out the name, link address,
' target, display order and description inputs with their validators, the submit and return
' buttons, two hidden fields and a validation summary. Each builder stores its control in an
' inherited field before returning it, so base class code reaches the controls through those
' fields.
Imports Tordevik.Web
Imports System.Web
Imports System.Web.SessionState
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Tordevik.Web.Manage.[Module]

Namespace Global.ASP
Public Partial Class admin_menu_updateshortcut_aspx
    Inherits updateshortcut
    Implements IRequiresSessionState, IHttpHandler

    ''' <summary>
    ''' Set by the first constructor that runs; later instances skip the resource read and the
    ''' dependency setup and reuse the Shared values.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Read once from the page's string resource; every FrameworkInitialize passes it to
    ''' SetStringResourcePointer so CreateResourceBasedLiteralControl can take markup from it.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped list holding this page, both master pages and the footer control; added to every
    ''' instance in FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode>
    Public Sub New()
        ' Set on every instance before the shared check, because it is per-instance state and not
        ' part of the one-time setup.
        Me.AppRelativeVirtualPath = "~/admin/Menu/updateshortcut.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            ' New String(3) gives upper bound 3, so the array holds the four paths set below.
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/Menu/updateshortcut.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControlContent1(__ctrl As Control)
        ' Renders through a delegate rather than child controls, so the breadcrumb text goes
        ' straight to the writer at render time and ReturnUrl is read at that point.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent1))
    End Sub

    Private Sub __RenderContent1(__w As HtmlTextWriter, parameterContainer As Control)
        __w.Write(vbCrLf & "    首页 &gt; <a href=""")
        ' ReturnUrl is written into the href attribute exactly as the base class returns it.
        __w.Write(MyBase.ReturnUrl)
        __w.Write(""">" & vbCrLf & "        快捷方式管理</a> &gt; <a href=""#"">修改快捷方式</a>" & vbCrLf)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControltxtShortcutName() As Tordevik.Control.TextBox
        Dim textBox As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        ' Assigned before any property is set, so the inherited field and the control added to the
        ' tree are the same instance.
        txtShortcutName = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtShortcutName"
        textBox.Width = New Unit(278.0, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControltxtShortcutNameTip() As HtmlGenericControl
        Dim tip As HtmlGenericControl = New HtmlGenericControl("span")
        txtShortcutNameTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtShortcutNameTip"
        Return tip
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
        ' Message reads "Name cannot be empty."
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = New Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "名称不能为空。"
        Return validator
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control2(__ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        ' Each container gets exactly one validator, built and added here.
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer1 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer1"
        ' Equals the ID of the ValidatorSummary built in __BuildControlsumMenu; all three
        ' containers point at that one summary, so changing either ID means changing the other.
        container.ContainerId = "sumMenu"
        container.Nullable = False
        ' Links to the text box by its ID string rather than by field, so renaming the ID in
        ' __BuildControltxtShortcutName breaks this link.
        container.ControlToValidate = "txtShortcutName"
        Me.__BuildControl__control2(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControltxtNavigateUrl() As Tordevik.Control.TextBox
        Dim textBox As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        txtNavigateUrl = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtNavigateUrl"
        textBox.Width = New Unit(278.0, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControltxtNavigateUrlTip() As HtmlGenericControl
        Dim tip As HtmlGenericControl = New HtmlGenericControl("span")
        txtNavigateUrlTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtNavigateUrlTip"
        Return tip
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control5() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = New Tordevik.Control.Validator.InputStringClientValidator()
        ' Message reads "Link address cannot be empty."
        validator.ErrorMessage = "链接地址不能为空。"
        Return validator
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control4(__ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control5()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControlValidatorContainer2() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer2 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer2"
        container.ContainerId = "sumMenu"
        container.Nullable = False
        ' Must stay equal to the ID set in __BuildControltxtNavigateUrl.
        container.ControlToValidate = "txtNavigateUrl"
        Me.__BuildControl__control4(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControltxtTarget() As Tordevik.Control.TextBox
        Dim textBox As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        txtTarget = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtTarget"
        ' Initial text for the target box; anything assigned to Text later in the page lifecycle
        ' replaces it.
        textBox.Text = "mainFrame"
        textBox.Width = New Unit(278.0, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControltxtShowOrder() As Tordevik.Control.TextBox
        Dim textBox As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        txtShowOrder = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        ' The ID is "ShowOrder", not the field name txtShowOrder; ValidatorContainer7 refers to
        ' the box by this ID.
        textBox.ID = "ShowOrder"
        ' Starts at "1", so an untouched form posts 1 as the display order.
        textBox.Text = "1"
        textBox.Width = New Unit(274.0, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlShowOrderTip() As HtmlGenericControl
        Dim tip As HtmlGenericControl = New HtmlGenericControl("span")
        ShowOrderTip = tip
        tip.TemplateControl = Me
        tip.ID = "ShowOrderTip"
        Return tip
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control7() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = New Tordevik.Control.Validator.InputStringClientValidator()
        ' Bounds 0 and 100 and the pattern [0-9]+ are only handed to InputStringClientValidator
        ' here; how they are checked is up to that class.
        validator.LowerBound = 0
        validator.UpperBound = 100
        ' Message reads "Display order should be a number."
        validator.ErrorMessage = "显示顺序应为数字。"
        validator.Regex = "[0-9]+"
        Return validator
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control6(__ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control7()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControlValidatorContainer7() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer7 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer7"
        container.ContainerId = "sumMenu"
        container.Nullable = False
        ' Hint text reads "Larger values come later."
        container.Description = "数值越大越靠后。"
        ' Uses "ShowOrder", the box's ID, not its field name; writing "txtShowOrder" here would
        ' point at no control.
        container.ControlToValidate = "ShowOrder"
        Me.__BuildControl__control6(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControltxtDescription() As Tordevik.Control.TextBox
        Dim textBox As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        txtDescription = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtDescription"
        textBox.Text = ""
        ' MultiLine mode renders the box as a textarea, 129 px tall here, unlike the single-line
        ' inputs above.
        textBox.TextMode = TextBoxMode.MultiLine
        textBox.Height = New Unit(129.0, UnitType.Pixel)
        textBox.Width = New Unit(278.0, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlbtnOk() As Tordevik.Control.Button
        Dim button As Tordevik.Control.Button = New Tordevik.Control.Button()
        btnOk = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnOk"
        ' Submit is the one button with client validation switched on; btnReturn sets it to False.
        button.EnableClientValidate = True
        button.Text = "提 交"
        ' Removing before adding means btnOk_Click is attached to this button at most once.
        RemoveHandler button.Click, AddressOf MyBase.btnOk_Click
        AddHandler button.Click, AddressOf MyBase.btnOk_Click
        Return button
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlbtnReturn() As Tordevik.Control.Button
        Dim button As Tordevik.Control.Button = New Tordevik.Control.Button()
        btnReturn = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnReturn"
        ' Client validation is off for this button, unlike btnOk.
        button.EnableClientValidate = False
        button.Text = "返 回"
        ' Same remove-then-add pattern as btnOk, so btnReturn_Click is subscribed at most once.
        RemoveHandler button.Click, AddressOf MyBase.btnReturn_Click
        AddHandler button.Click, AddressOf MyBase.btnReturn_Click
        Return button
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlhiddenCreater() As HiddenField
        Dim field As HiddenField = New HiddenField()
        ' Stored in an inherited field with no initial value; only base class code reads or sets
        ' it.
        hiddenCreater = field
        field.TemplateControl = Me
        field.ID = "hiddenCreater"
        Return field
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlhiddenDateTime() As HiddenField
        Dim field As HiddenField = New HiddenField()
        hiddenDateTime = field
        field.TemplateControl = Me
        field.ID = "hiddenDateTime"
        Return field
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlsumMenu() As Tordevik.Control.Validator.ValidatorSummary
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = New Tordevik.Control.Validator.ValidatorSummary()
        ' Built last in the content area; the three validator containers find it through
        ' ContainerId "sumMenu".
        sumMenu = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "sumMenu"
        Return summary
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControlContent2(__ctrl As Control)
        ' Children are added in markup order, with literal HTML placed between the built controls
        ' so that each input sits in its table cell.
        Dim parser As IParserAccessor = __ctrl
        ' Opening markup of the form, taken from the page string resource at the given offset and
        ' length; it only works after FrameworkInitialize has set the resource pointer.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(340740, 299, False))
        Dim nameBox As Tordevik.Control.TextBox = Me.__BuildControltxtShortcutName()
        parser.AddParsedSubObject(nameBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim nameTip As HtmlGenericControl = Me.__BuildControltxtShortcutNameTip()
        parser.AddParsedSubObject(nameTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim nameValidator As Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer1()
        parser.AddParsedSubObject(nameValidator)
        ' Closes the name row and opens the row labelled 链接地址 ("link address").
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100"">" & vbCrLf & "                    链接地址" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim urlBox As Tordevik.Control.TextBox = Me.__BuildControltxtNavigateUrl()
        parser.AddParsedSubObject(urlBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim urlTip As HtmlGenericControl = Me.__BuildControltxtNavigateUrlTip()
        parser.AddParsedSubObject(urlTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim urlValidator As Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer2()
        parser.AddParsedSubObject(urlValidator)
        ' Closes the link address row and opens the 链接目标 ("link target") row.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100"">" & vbCrLf & "                    链接目标" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim targetBox As Tordevik.Control.TextBox = Me.__BuildControltxtTarget()
        parser.AddParsedSubObject(targetBox)
        ' The target row has no tip or validator; this literal closes it and opens the 显示顺序
        ' ("display order") row.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                   " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100"">" & vbCrLf & "                    显示顺序" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim orderBox As Tordevik.Control.TextBox = Me.__BuildControltxtShowOrder()
        parser.AddParsedSubObject(orderBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim orderTip As HtmlGenericControl = Me.__BuildControlShowOrderTip()
        parser.AddParsedSubObject(orderTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim orderValidator As Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer7()
        parser.AddParsedSubObject(orderValidator)
        ' Opens the 说明 ("description") row; the description box has no validator.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100"">" & vbCrLf & "                    说明" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim descriptionBox As Tordevik.Control.TextBox = Me.__BuildControltxtDescription()
        parser.AddParsedSubObject(descriptionBox)
        ' Closes the table and opens the submitWrap div that holds the two buttons.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
        Dim okButton As Tordevik.Control.Button = Me.__BuildControlbtnOk()
        parser.AddParsedSubObject(okButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim returnButton As Tordevik.Control.Button = Me.__BuildControlbtnReturn()
        parser.AddParsedSubObject(returnButton)
        ' Closes both divs; the hidden fields and the summary follow outside them.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
        Dim creatorField As HiddenField = Me.__BuildControlhiddenCreater()
        parser.AddParsedSubObject(creatorField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim dateTimeField As HiddenField = Me.__BuildControlhiddenDateTime()
        parser.AddParsedSubObject(dateTimeField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsumMenu()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControlTree(__ctrl As admin_menu_updateshortcut_aspx)
        ' Resolved against the page's folder, giving ~/admin/form.master, the same file listed in
        ' the dependencies.
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "快捷方式管理"
        Me.InitializeCulture()
        ' Template names must match ContentPlaceHolder IDs in the master page; the builder methods
        ' run later, when the master page instantiates the templates.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode>
    Protected Overrides Sub FrameworkInitialize()
        ' The base class runs first, then the resource pointer is set before the tree is built,
        ' because CreateResourceBasedLiteralControl reads from that resource; the dependencies are
        ' added last.
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode>
    Public Overrides Function GetTypeHashCode() As Integer
        ' Returns a fixed constant for this page type and does not depend on instance state.
        Return -555954452
    End Function

    <DebuggerNonUserCode>
    Public Overrides Sub ProcessRequest(context As HttpContext)
        ' Only forwards to the base class; the override keeps the request path on this class.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
