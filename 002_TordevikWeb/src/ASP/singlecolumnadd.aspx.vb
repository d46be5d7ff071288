' Builds the admin form for adding a single column (section). The page uses a master page and
' fills its two content regions. The "navigator" region holds a script-manager proxy that
' references two web services. The "content" region holds the input fields, their client-side
' validators, the submit and back buttons and a hidden parent-id field. Each builder method
' creates one control, stores it in the matching inherited field and hands it to its parent. The
' two render methods then write static markup from the page's UTF-8 string resource around those
' children, picking each child by its position in the parent's control collection.
Imports Tordevik.Web
Imports System.Web
Imports System.Web.Profile
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports Tordevik.Control.Validator
Imports Tordevik.Web.Manage.Column


Namespace Global.ASP
''' <summary>
''' Page class for "~/admin/Column/singlecolumnadd.aspx"; implementing IRequiresSessionState makes
''' ASP.NET load read/write session state for each request this page handles.
''' </summary>
Public Class admin_column_singlecolumnadd_aspx
    Inherits singlecolumnadd
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Shared flag so the string resource and file dependencies below are read once per application
    ''' domain rather than on every request.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Shared page string resource; FrameworkInitialize points the page at it, and every
    ''' WriteUTF8ResourceString offset in the render methods reads from it.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Shared wrapped list of the page, master and user-control files; FrameworkInitialize adds it
    ''' to each instance so an edit to any of these files invalidates the page.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Set on every instance before the shared check, because the path is per-instance state
        ' used to resolve relative URLs such as "../form.master".
        MyBase.AppRelativeVirtualPath = "~/admin/Column/singlecolumnadd.aspx"
        ' Only the first instance built while the flag is False fills the shared resource and
        ' dependency fields; later instances reuse them.
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' New String(3) creates four slots (indexes 0 to 3), one for each file the page
            ' depends on.
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/Column/singlecolumnadd.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As DefaultProfile
        Get
            ' Casts the context's profile to DefaultProfile; DirectCast throws
            ' InvalidCastException if the configured profile is a different type.
            Return DirectCast(Me.Context.Profile, DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ServiceReference
        ' The service paths are relative to the page, so "../service/column.asmx" resolves to
        ' "~/admin/service/column.asmx".
        Dim reference As New ServiceReference()
        reference.Path = "../service/column.asmx"
        Return reference
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As ServiceReference
        Dim reference As New ServiceReference()
        reference.Path = "../service/validaterandomcode.asmx"
        Return reference
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ServiceReferenceCollection)
        Dim columnService As ServiceReference = __BuildControl__control3()
        __ctrl.Add(columnService)
        Dim codeService As ServiceReference = __BuildControl__control4()
        __ctrl.Add(codeService)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManagerProxy2() As ScriptManagerProxy
        Dim proxy As New ScriptManagerProxy()
        ' The inherited field is set before the proxy is configured, so the page can reach the
        ' same instance the content region holds.
        ScriptManagerProxy2 = proxy
        proxy.TemplateControl = Me
        proxy.ID = "ScriptManagerProxy2"
        __BuildControl__control2(proxy.Services)
        Return proxy
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim proxy As ScriptManagerProxy = __BuildControlScriptManagerProxy2()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(proxy)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent1))
    End Sub

    ''' <summary>
    ''' Writes resource markup, then the rendered client ID of txtNaviPicture, then more markup,
    ''' then the proxy. txtNaviPicture is assigned in the "content" builder, so that region must be
    ''' instantiated before this runs, or the field is Nothing.
    ''' </summary>
    Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        ' Arguments are offset and byte length into the string resource; here 796 bytes start at
        ' 193095, and the next chunk begins at 193095 + 796 = 193891.
        MyBase.WriteUTF8ResourceString(__w, 193095, 796, True)
        __w.Write(txtNaviPicture.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 193891, 335, False)
        ' Controls(0) is the ScriptManagerProxy added in __BuildControlContent1, the only child of
        ' this region.
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtColumnCode() As TextBox
        Dim textBox As New TextBox()
        ' Every builder assigns the inherited field first, which is how the base class reads the
        ' control's value on postback.
        txtColumnCode = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtColumnCode"
        ' 200.0R is a Double literal; with UnitType.Pixel the box renders at 200px wide.
        textBox.Width = New Unit(200.0R, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtColumnCodeTip() As HtmlGenericControl
        ' A plain span with a server ID; the tip spans have no content and are rendered right
        ' after their text boxes.
        Dim tip As New HtmlGenericControl("span")
        txtColumnCodeTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtColumnCodeTip"
        Return tip
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As AjaxClientValidator
        Dim validator As New AjaxClientValidator()
        ' The validator posts to the CheckColumnCodeIsExists web method on the column service.
        ' BeforeAjaxCall and Callback name client-side functions, so those names must match
        ' functions defined in the page's script.
        validator.Url = "../service/column.asmx/CheckColumnCodeIsExists"
        validator.BeforeAjaxCall = "checkbeforeAjaxCall"
        validator.Callback = "checkfun"
        ' The error message shown when the column-code check fails.
        validator.ErrorMessage = "栏目编号已被占用"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control5(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As AjaxClientValidator = __BuildControl__control6()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer3() As ValidatorContainer
        Dim container As New ValidatorContainer()
        ValidatorContainer3 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        ' Nullable = False marks the column code as required. ContainerId "summary1" must match
        ' the ID given to the ValidatorSummary in __BuildControlsummary1 so messages appear there.
        container.Nullable = False
        container.ID = "ValidatorContainer3"
        container.Description = "系统自动生成编号"
        ' ControlToValidate is matched by ID string, so renaming "txtColumnCode" requires changing
        ' this value too.
        container.ControlToValidate = "txtColumnCode"
        container.ContainerId = "summary1"
        ' Adds the Ajax uniqueness check to this container's validator list.
        __BuildControl__control5(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtColumnCName() As TextBox
        Dim textBox As New TextBox()
        txtColumnCName = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtColumnCName"
        textBox.Width = New Unit(200.0R, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtColumnCNameTip() As HtmlGenericControl
        Dim tip As New HtmlGenericControl("span")
        txtColumnCNameTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtColumnCNameTip"
        Return tip
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As InputStringClientValidator
        Dim validator As New InputStringClientValidator()
        ' The message shown when the Chinese-name box is left empty.
        validator.ErrorMessage = "栏目名称不能为空。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputStringClientValidator = __BuildControl__control8()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As ValidatorContainer
        Dim container As New ValidatorContainer()
        ValidatorContainer1 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer1"
        container.ContainerId = "summary1"
        ' Required like the column code; both containers report to the same "summary1" summary.
        container.Nullable = False
        container.ControlToValidate = "txtColumnCName"
        __BuildControl__control7(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtColumnAlias() As TextBox
        Dim textBox As New TextBox()
        txtColumnAlias = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtColumnAlias"
        textBox.Width = New Unit(200.0R, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtShowOrder() As TextBox
        Dim textBox As New TextBox()
        txtShowOrder = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtShowOrder"
        ' Defaults to "0" so the number validator below passes when the user leaves the field
        ' untouched.
        textBox.Text = "0"
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As InputNumberClientValidator
        Dim validator As New InputNumberClientValidator()
        ' Rejects non-numeric input in txtShowOrder; the message reports that the weight must be a
        ' number.
        validator.ErrorMessage = "权重应为数字。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputNumberClientValidator = __BuildControl__control10()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer7() As ValidatorContainer
        Dim container As New ValidatorContainer()
        ValidatorContainer7 = container
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer7"
        container.ContainerId = "summary1"
        ' Targets txtShowOrder by ID and reports to "summary1"; this container is nested inside
        ' the show-order tip span rather than added to the content region directly.
        container.ControlToValidate = "txtShowOrder"
        __BuildControl__control9(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtShowOrderTip() As HtmlGenericControl
        Dim tip As New HtmlGenericControl("span")
        txtShowOrderTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtShowOrderTip"
        ' Unlike the other tip spans, this one has children: a whitespace literal,
        ' ValidatorContainer7 and another literal, rendered in that order inside the span.
        Dim parser As IParserAccessor = tip
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Dim container As ValidatorContainer = __BuildControlValidatorContainer7()
        parser.AddParsedSubObject(container)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Return tip
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblParent() As Literal
        Dim parentLiteral As New Literal()
        ' A Literal writes its Text without a wrapper element, so nothing appears until the base
        ' class sets its text.
        lblParent = parentLiteral
        parentLiteral.TemplateControl = Me
        parentLiteral.ID = "lblParent"
        Return parentLiteral
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtNaviPicture() As TextBox
        Dim textBox As New TextBox()
        txtNaviPicture = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtNaviPicture"
        ' Wider (400px) than the other boxes; its client ID is also written into the navigator
        ' region's script by __RenderContent1.
        textBox.Width = New Unit(400.0R, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As ListItem
        Dim item As New ListItem()
        ' Value "1" is the default-selected option, so the list starts on the first item ("是").
        item.Value = "1"
        item.Selected = True
        item.Text = "是"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "否"
        Return item
    End Function

    ''' <summary>
    ''' Adds the "1" and "0" items in display order for rblIsEnable.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As ListItemCollection)
        Dim yesItem As ListItem = __BuildControl__control12()
        __ctrl.Add(yesItem)
        Dim noItem As ListItem = __BuildControl__control13()
        __ctrl.Add(noItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrblIsEnable() As RadioButtonList
        Dim list As New RadioButtonList()
        rblIsEnable = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "rblIsEnable"
        list.Width = New Unit(150.0R, UnitType.Pixel)
        ' Flow layout with horizontal direction renders the options inline in spans instead of a
        ' table.
        list.RepeatLayout = RepeatLayout.Flow
        list.RepeatDirection = RepeatDirection.Horizontal
        __BuildControl__control11(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Selected = True
        item.Text = "是"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "否"
        Return item
    End Function

    ''' <summary>
    ''' Same two items and default as the rblIsEnable list, but built as separate ListItem instances
    ''' because a ListItem belongs to one list.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As ListItemCollection)
        Dim yesItem As ListItem = __BuildControl__control15()
        __ctrl.Add(yesItem)
        Dim noItem As ListItem = __BuildControl__control16()
        __ctrl.Add(noItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrblShowInNavigator() As RadioButtonList
        Dim list As New RadioButtonList()
        rblShowInNavigator = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "rblShowInNavigator"
        list.Width = New Unit(150.0R, UnitType.Pixel)
        list.RepeatDirection = RepeatDirection.Horizontal
        list.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control14(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "动态浏览"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As ListItem
        ' Here the default is "0" (static page generation) rather than "1" (dynamic browsing),
        ' unlike the other two radio lists.
        Dim item As New ListItem()
        item.Value = "0"
        item.Selected = True
        item.Text = "生成静态页"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal __ctrl As ListItemCollection)
        Dim dynamicItem As ListItem = __BuildControl__control18()
        __ctrl.Add(dynamicItem)
        Dim staticItem As ListItem = __BuildControl__control19()
        __ctrl.Add(staticItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrblIsListDynamicView() As RadioButtonList
        Dim list As New RadioButtonList()
        rblIsListDynamicView = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "rblIsListDynamicView"
        list.RepeatDirection = RepeatDirection.Horizontal
        list.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control17(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtColumnHtmlPageName() As TextBox
        Dim textBox As New TextBox()
        txtColumnHtmlPageName = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtColumnHtmlPageName"
        textBox.Width = New Unit(300.0R, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtIntroduction() As TextBox
        Dim textBox As New TextBox()
        txtIntroduction = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtIntroduction"
        ' The "ckeditor" CSS class lets the CKEditor script find this box; MultiLine makes it
        ' render as a textarea, 100% wide and 300px high.
        textBox.CssClass = "ckeditor"
        textBox.TextMode = TextBoxMode.MultiLine
        textBox.Width = New Unit(100.0R, UnitType.Percentage)
        textBox.Height = New Unit(300.0R, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlButton3() As Tordevik.Control.Button
        Dim button As New Tordevik.Control.Button()
        Button3 = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "Button3"
        button.Text = "提 交"
        ' Only the submit button sets EnableClientValidate; the back button leaves it unset.
        button.EnableClientValidate = True
        ' Removing before adding means btnOk_Click is subscribed exactly once, even if this
        ' builder ran twice on the same button.
        RemoveHandler button.Click, AddressOf MyBase.btnOk_Click
        AddHandler button.Click, AddressOf MyBase.btnOk_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlButton4() As Tordevik.Control.Button
        Dim button As New Tordevik.Control.Button()
        Button4 = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "Button4"
        button.Text = "返 回"
        ' Same remove-then-add pattern, so btnBack_Click fires once per click.
        RemoveHandler button.Click, AddressOf MyBase.btnBack_Click
        AddHandler button.Click, AddressOf MyBase.btnBack_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlsummary1() As ValidatorSummary
        Dim summary As New ValidatorSummary()
        summary1 = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        ' This ID is the target of every ContainerId = "summary1" above, so it must stay in step
        ' with them.
        summary.ID = "summary1"
        Return summary
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidParentId() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidParentId = hidden
        hidden.TemplateControl = Me
        hidden.ID = "hidParentId"
        ' Setting the type attribute explicitly makes the element render as a hidden input that
        ' posts the parent id back with the form.
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim codeBox As TextBox = __BuildControltxtColumnCode()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(codeBox)
        Dim codeTip As HtmlGenericControl = __BuildControltxtColumnCodeTip()
        parser.AddParsedSubObject(codeTip)
        Dim codeValidator As ValidatorContainer = __BuildControlValidatorContainer3()
        parser.AddParsedSubObject(codeValidator)
        Dim nameBox As TextBox = __BuildControltxtColumnCName()
        parser.AddParsedSubObject(nameBox)
        Dim nameTip As HtmlGenericControl = __BuildControltxtColumnCNameTip()
        parser.AddParsedSubObject(nameTip)
        Dim nameValidator As ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(nameValidator)
        Dim aliasBox As TextBox = __BuildControltxtColumnAlias()
        parser.AddParsedSubObject(aliasBox)
        Dim orderBox As TextBox = __BuildControltxtShowOrder()
        parser.AddParsedSubObject(orderBox)
        Dim orderTip As HtmlGenericControl = __BuildControltxtShowOrderTip()
        parser.AddParsedSubObject(orderTip)
        Dim parentLiteral As Literal = __BuildControllblParent()
        parser.AddParsedSubObject(parentLiteral)
        Dim pictureBox As TextBox = __BuildControltxtNaviPicture()
        parser.AddParsedSubObject(pictureBox)
        Dim enableList As RadioButtonList = __BuildControlrblIsEnable()
        parser.AddParsedSubObject(enableList)
        Dim navigatorList As RadioButtonList = __BuildControlrblShowInNavigator()
        parser.AddParsedSubObject(navigatorList)
        Dim dynamicList As RadioButtonList = __BuildControlrblIsListDynamicView()
        parser.AddParsedSubObject(dynamicList)
        Dim pageNameBox As TextBox = __BuildControltxtColumnHtmlPageName()
        parser.AddParsedSubObject(pageNameBox)
        Dim introductionBox As TextBox = __BuildControltxtIntroduction()
        parser.AddParsedSubObject(introductionBox)
        Dim okButton As Tordevik.Control.Button = __BuildControlButton3()
        parser.AddParsedSubObject(okButton)
        Dim backButton As Tordevik.Control.Button = __BuildControlButton4()
        parser.AddParsedSubObject(backButton)
        Dim summary As ValidatorSummary = __BuildControlsummary1()
        parser.AddParsedSubObject(summary)
        Dim parentHidden As HtmlInputHidden = __BuildControlhidParentId()
        parser.AddParsedSubObject(parentHidden)
        ' Replaces default child rendering with __RenderContent2, so the static markup between the
        ' controls comes from that method.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent2))
    End Sub

    ''' <summary>
    ''' Interleaves resource chunks and literal markup with the children by index. Chunks run back
    ''' to back; for example 194226 + 676 = 194902, the offset of the next chunk.
    ''' </summary>
    Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        MyBase.WriteUTF8ResourceString(__w, 194226, 676, False)
        parameterContainer.Controls(0).RenderControl(__w)
        ' The "auto-generate" checkbox is plain markup with no server control, so its state is not
        ' read on postback; it only calls the client function systemCode().
        __w.Write(vbCrLf & "                            <input type=""checkbox"" id=""cheSystemCode"" onclick=""systemCode()"" checked=""checked"" />自动生成" & vbCrLf & "                            ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(2).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 194902, 342, True)
        ' The code box's rendered client ID is written inside resource markup, so client script
        ' can reach the input whatever naming container prefixes its ID.
        __w.Write(txtColumnCode.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 195244, 676, False)
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(5).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 195920, 286, False)
        parameterContainer.Controls(6).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 196206, 286, False)
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(8).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 196492, 286, False)
        parameterContainer.Controls(9).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 196778, 286, False)
        parameterContainer.Controls(10).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 197064, 435, False)
        parameterContainer.Controls(11).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 197499, 298, False)
        parameterContainer.Controls(12).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 197797, 287, False)
        parameterContainer.Controls(13).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 198084, 314, False)
        parameterContainer.Controls(14).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 198398, 411, True)
        ' Controls(15) is the CKEditor textarea; the literal markup after it closes the form table
        ' and opens the submit area for the two buttons.
        parameterContainer.Controls(15).RenderControl(__w)
        __w.Write(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
        parameterContainer.Controls(16).RenderControl(__w)
        __w.Write(vbCrLf & "            ")
        parameterContainer.Controls(17).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
        ' Controls(18) is the ValidatorSummary, rendered after the button area so all validator
        ' messages gather there.
        parameterContainer.Controls(18).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 198809, 982, True)
        ' Ends a client function from the resource chunk: the script looks up the code box by its
        ' client ID and assigns the local variable number to its value.
        __w.Write(txtColumnCode.ClientID)
        __w.Write(""").value = number;" & vbCrLf & vbCrLf & "        }" & vbCrLf & vbTab & vbTab & vbCrLf & vbTab & vbTab & " " & vbCrLf & "        " & vbCrLf & "    </script>" & vbCrLf & vbCrLf & "    ")
        ' Controls(19), the hidden parent-id input, is rendered last, after the closing script
        ' tag.
        parameterContainer.Controls(19).RenderControl(__w)
        __w.Write(vbCrLf & "  " & vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_column_singlecolumnadd_aspx)
        ' The master page path is relative to this page, the same file listed as
        ' "~/admin/form.master" in the dependencies.
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        ' Keys "navigator" and "content" must match ContentPlaceHolder IDs in the master page. The
        ' builders are only registered here; each runs when its content region is instantiated.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        ' The two line-break literals are the page's only direct children; the visible output
        ' comes from the content templates.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base call runs first; SetStringResourcePointer must come before any render, because
        ' every WriteUTF8ResourceString offset reads from this resource.
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        ' Adds the file dependencies shared by all instances to this instance.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' Returns a fixed constant, so every instance of this page type reports the same hash.
        Return -2000387453
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        ' Passes the request straight to the base page pipeline without changes.
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
