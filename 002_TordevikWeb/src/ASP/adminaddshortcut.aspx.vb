' Builds the admin page for adding a shortcut menu entry. It creates the form controls, stores
' each one in a field inherited from adminaddshortcut, and plugs two templates into the
' placeholders of the form.master master page. FrameworkInitialize drives construction: it points
' the page at the shared string resource, has __BuildControlTree register the "navigator" and
' "content" templates, then attaches the file dependencies that the first constructed instance
' computed. The name, link address and display order boxes are each paired with a tip span and a
' ValidatorContainer whose ContainerId names the sumMenu summary. btnOk and btnReturn send their
' clicks to handlers in the base class.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports Tordevik.Web.Manage.Module

Namespace Global.ASP
Partial Public Class admin_menu_adminaddshortcut_aspx
    Inherits adminaddshortcut
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by every instance of this page class, so it holds once per application domain. The
    ''' first constructor sets it to True, and later instances then reuse the string resource and
    ''' dependency list instead of rebuilding them.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds the result of ReadStringResource. FrameworkInitialize passes it to
    ''' SetStringResourcePointer so the resource-based literal at the top of the content template
    ''' can be read from it.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped form of the four dependency paths. It is filled once in the constructor and added to
    ''' every instance in FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Set on each instance, before the shared check, so every page knows its own app-relative
        ' path. Relative paths such as MasterPageFile "../form.master" resolve against
        ' ~/admin/Menu/, which gives ~/admin/form.master.
        Me.AppRelativeVirtualPath = "~/admin/Menu/adminaddshortcut.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            ' Dim dependencies(3) declares indices 0 through 3, so the list has four paths: the
            ' page, both master files and the footer user control.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Menu/adminaddshortcut.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        ' Rather than adding child controls, the navigator content is drawn by __RenderContent1 at
        ' render time. This lets the current ReturnUrl value be written straight into the markup.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent1))
    End Sub

    ''' <summary>
    ''' Writes the breadcrumb Home &gt; shortcut menu management &gt; add shortcut, with the
    ''' separators already escaped as &amp;gt;. The middle link's href is the ReturnUrl value from
    ''' the base class, read each time the page renders.
    ''' </summary>
    Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & vbCrLf & "        首页 &gt; <a href=""")
        __w.Write(MyBase.ReturnUrl)
        __w.Write(""">" & vbCrLf & "            快捷方式菜单管理</a> &gt; <a href=""#"">新增快捷方式</a>" & vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtShortcutName() As Tordevik.Control.TextBox
        ' Assigning the new box to txtShortcutName gives code in the base class a reference to
        ' this instance. Each builder below follows the same steps: store the field, set
        ' TemplateControl, apply the skin, then set the ID.
        Dim box As New Tordevik.Control.TextBox()
        txtShortcutName = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        ' ValidatorContainer1 finds its target through ControlToValidate using this exact string,
        ' so the ID and that setting must change together.
        box.ID = "txtShortcutName"
        box.Width = New Unit(278.0R, UnitType.Pixel)
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtShortcutNameTip() As HtmlGenericControl
        ' Renders as a span holding only a line break and indent. Its ID lets it be looked up by
        ' that name.
        Dim span As New HtmlGenericControl("span")
        txtShortcutNameTip = span
        span.TemplateControl = Me
        span.ID = "txtShortcutNameTip"
        Dim parser As IParserAccessor = span
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.LowerBound = 0
        validator.UpperBound = 200
        ' The message reads "The name cannot be empty."
        validator.ErrorMessage = "名称不能为空。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        ' Builds one validator and adds it to the collection passed in, which is
        ' ValidatorContainer1.Validators.
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer1 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer1"
        ' "sumMenu" matches the ID given to the ValidatorSummary in __BuildControlsumMenu, and
        ' ControlToValidate matches the name box's ID. Renaming either control means updating the
        ' string here as well.
        container.ContainerId = "sumMenu"
        container.Nullable = False
        container.ControlToValidate = "txtShortcutName"
        __BuildControl__control2(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtNavigateUrl() As Tordevik.Control.TextBox
        Dim box As New Tordevik.Control.TextBox()
        txtNavigateUrl = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtNavigateUrl"
        box.Width = New Unit(278.0R, UnitType.Pixel)
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtNavigateUrlTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        txtNavigateUrlTip = span
        span.TemplateControl = Me
        span.ID = "txtNavigateUrlTip"
        Dim parser As IParserAccessor = span
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.LowerBound = 0
        validator.UpperBound = 200
        ' The message reads "The link address cannot be empty."
        validator.ErrorMessage = "链接地址不能为空。"
        validator.Regex = ""
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control5()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer2() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer2 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer2"
        container.ContainerId = "sumMenu"
        container.Nullable = False
        container.Description = "菜单链接的页面地址.如果是外部链接，请使用http://格式"
        container.ControlToValidate = "txtNavigateUrl"
        __BuildControl__control4(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtTarget() As Tordevik.Control.TextBox
        Dim box As New Tordevik.Control.TextBox()
        txtTarget = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtTarget"
        ' Defaults to "mainFrame", so a new shortcut targets that frame unless the user types
        ' another value. No validator container is attached to this box.
        box.Text = "mainFrame"
        box.Width = New Unit(278.0R, UnitType.Pixel)
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtShowOrder() As Tordevik.Control.TextBox
        Dim box As New Tordevik.Control.TextBox()
        txtShowOrder = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        ' The ID is "ShowOrder", not the field name txtShowOrder.
        ' ValidatorContainer7.ControlToValidate refers to "ShowOrder", so those two strings must
        ' stay in step.
        box.ID = "ShowOrder"
        ' Starts at "1", a value that matches the digit pattern of its validator.
        box.Text = "1"
        box.Width = New Unit(274.0R, UnitType.Pixel)
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlShowOrderTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        ShowOrderTip = span
        span.TemplateControl = Me
        span.ID = "ShowOrderTip"
        Dim parser As IParserAccessor = span
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.LowerBound = 0
        validator.UpperBound = 100
        ' The message reads "Display order should be a number."
        validator.ErrorMessage = "显示顺序应为数字。"
        ' With this pattern, an input such as "12" matches. An input such as "abc" contains no
        ' digit, so it cannot match.
        validator.Regex = "[0-9]+"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control7()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer7() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer7 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer7"
        container.ContainerId = "sumMenu"
        container.Nullable = False
        ' The description reads "The larger the number, the further back," meaning higher values
        ' come later in the order.
        container.Description = "数字越大越靠后。"
        container.ControlToValidate = "ShowOrder"
        __BuildControl__control6(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtDescription() As Tordevik.Control.TextBox
        Dim box As New Tordevik.Control.TextBox()
        txtDescription = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtDescription"
        box.Text = ""
        ' MultiLine renders a textarea, and the 129 px height gives room for several lines. The
        ' default Text is empty and no validator container points at this box.
        box.TextMode = TextBoxMode.MultiLine
        box.Height = New Unit(129.0R, UnitType.Pixel)
        box.Width = New Unit(278.0R, UnitType.Pixel)
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnOk() As Tordevik.Control.Button
        Dim btn As New Tordevik.Control.Button()
        btnOk = btn
        btn.TemplateControl = Me
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "btnOk"
        btn.EnableClientValidate = True
        btn.Text = "提 交"
        ' The button was just created, so RemoveHandler finds nothing to remove. The pair leaves
        ' exactly one subscription to the base-class btnOk_Click on this button.
        RemoveHandler btn.Click, AddressOf MyBase.btnOk_Click
        AddHandler btn.Click, AddressOf MyBase.btnOk_Click
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnReturn() As Tordevik.Control.Button
        Dim btn As New Tordevik.Control.Button()
        btnReturn = btn
        btn.TemplateControl = Me
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "btnReturn"
        btn.EnableClientValidate = False
        btn.Text = "返 回"
        ' The same remove-then-add pair, leaving a single subscription to btnReturn_Click.
        RemoveHandler btn.Click, AddressOf MyBase.btnReturn_Click
        AddHandler btn.Click, AddressOf MyBase.btnReturn_Click
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlsumMenu() As Tordevik.Control.Validator.ValidatorSummary
        Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
        ' "sumMenu" is the name each ValidatorContainer on this page refers to through
        ' ContainerId. The summary is appended last, after the submit area's closing tags.
        sumMenu = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "sumMenu"
        Return summary
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' Opens the content with a literal read from the string resource by offset and length
        ' rather than from an inline string. It therefore depends on FrameworkInitialize having
        ' set the string resource pointer. It supplies the opening markup that the later literals
        ' close, such as the table whose rows hold the form.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(348864, 299, False))
        ' Children are appended in document order, so each control renders where it sits among the
        ' literals. Moving a call moves that control in the HTML.
        Dim nameBox As Tordevik.Control.TextBox = __BuildControltxtShortcutName()
        parser.AddParsedSubObject(nameBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim nameTip As HtmlGenericControl = __BuildControltxtShortcutNameTip()
        parser.AddParsedSubObject(nameTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim nameContainer As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(nameContainer)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf &
            "            </tr>" & vbCrLf &
            "            <tr>" & vbCrLf &
            "                <td class=""textright"" style=""width: 100"">" & vbCrLf &
            "                    链接地址" & vbCrLf &
            "                </td>" & vbCrLf &
            "                <td>" & vbCrLf &
            "                    "))
        ' The link address row repeats the name row's pattern: text box, tip span and validator
        ' container, separated by whitespace literals.
        Dim urlBox As Tordevik.Control.TextBox = __BuildControltxtNavigateUrl()
        parser.AddParsedSubObject(urlBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim urlTip As HtmlGenericControl = __BuildControltxtNavigateUrlTip()
        parser.AddParsedSubObject(urlTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim urlContainer As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer2()
        parser.AddParsedSubObject(urlContainer)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf &
            "            </tr>" & vbCrLf &
            "            <tr>" & vbCrLf &
            "                <td class=""textright"" style=""width: 100"">" & vbCrLf &
            "                    链接目标" & vbCrLf &
            "                </td>" & vbCrLf &
            "                <td>" & vbCrLf &
            "                    "))
        ' The link target row holds only the text box, with no tip span or validator.
        Dim targetBox As Tordevik.Control.TextBox = __BuildControltxtTarget()
        parser.AddParsedSubObject(targetBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "             " & vbCrLf &
            "                </td>" & vbCrLf &
            "            </tr>" & vbCrLf &
            "            <tr>" & vbCrLf &
            "                <td class=""textright"" style=""width: 100"">" & vbCrLf &
            "                    显示顺序" & vbCrLf &
            "                </td>" & vbCrLf &
            "                <td>" & vbCrLf &
            "                    "))
        Dim orderBox As Tordevik.Control.TextBox = __BuildControltxtShowOrder()
        parser.AddParsedSubObject(orderBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "             " & vbCrLf & "                    "))
        Dim orderTip As HtmlGenericControl = __BuildControlShowOrderTip()
        parser.AddParsedSubObject(orderTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim orderContainer As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer7()
        parser.AddParsedSubObject(orderContainer)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf &
            "            </tr>" & vbCrLf &
            "            <tr>" & vbCrLf &
            "                <td class=""textright"" style=""width: 100"">" & vbCrLf &
            "                    说明" & vbCrLf &
            "                </td>" & vbCrLf &
            "                <td>" & vbCrLf &
            "                    "))
        Dim descriptionBox As Tordevik.Control.TextBox = __BuildControltxtDescription()
        parser.AddParsedSubObject(descriptionBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "             " & vbCrLf &
            "                     " & vbCrLf &
            "                </td>" & vbCrLf &
            "            </tr>" & vbCrLf &
            "        </table>" & vbCrLf &
            "        <div class=""submitWrap"">" & vbCrLf &
            "            "))
        ' The two buttons sit inside the submitWrap div, after the table has been closed.
        Dim okButton As Tordevik.Control.Button = __BuildControlbtnOk()
        parser.AddParsedSubObject(okButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim returnButton As Tordevik.Control.Button = __BuildControlbtnReturn()
        parser.AddParsedSubObject(returnButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumMenu()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_menu_adminaddshortcut_aspx)
        ' Resolved against ~/admin/Menu/, this gives ~/admin/form.master, one of the four
        ' dependency paths.
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "后台快捷方式菜单管理"
        Me.InitializeCulture()
        ' The first argument must match a ContentPlaceHolder ID in the master page. Each
        ' CompiledTemplateBuilder only wraps its method, so __BuildControlContent1 and
        ' __BuildControlContent2 run when the master instantiates the placeholders, not here.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' Base initialization must run first. The string resource pointer is set before the tree
        ' is built, so it is in place before any template creates resource-based literals. The
        ' dependencies come from the shared field filled in the constructor.
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' Returns a fixed constant for this page type instead of computing one.
        Return 494421243
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal currentContext As System.Web.HttpContext)
        ' Passes all request handling to the base class, including the page life cycle that calls
        ' FrameworkInitialize.
        MyBase.ProcessRequest(currentContext)
    End Sub
End Class
End Namespace
