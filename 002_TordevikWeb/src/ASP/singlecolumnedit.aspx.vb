' Builds the control tree of an edit form page and hands it to the base class singlecolumnedit,
' whose fields receive each created control and whose btnOk_Click and btnBack_Click handle the two
' buttons. The constructor loads a shared string resource and a file dependency list once.
' FrameworkInitialize then points the page at that resource, builds the tree and registers the
' dependencies. __BuildControlTree chooses the master page and registers two content templates,
' navigator and content. Their builder methods call one small factory per control and interleave
' the controls with literal markup taken as slices of the string resource.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Tordevik.Web.Manage.Column
Imports Tordevik.Control.Validator

Namespace Global.ASP
Public Class admin_column_singlecolumnedit_aspx
    Inherits singlecolumnedit
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Set after the first construction fills the two shared fields below, so later instances skip
    ''' the reads and reuse them.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Resource that every markup slice is cut from by offset and length; FrameworkInitialize
    ''' installs it on each instance before the tree is built.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped list of the files this page depends on; FrameworkInitialize adds it to each
    ''' instance.
    ''' </summary>
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' The virtual path must be set before the shared data is read, since both the resource read
    ''' and the wrapped dependencies belong to this page's location.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Sub New()
        ' Relative paths such as the service path in __BuildControl__control3 and the master file
        ' set in __BuildControlTree resolve against this location.
        MyBase.AppRelativeVirtualPath = "~/admin/Column/singlecolumnedit.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' VB array bounds are upper bounds, so New String(3) gives four slots, indexes 0 to 3,
            ' one per file below.
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/Column/singlecolumnedit.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' CType throws InvalidCastException if the context's profile is not a DefaultProfile.
    ''' </summary>
    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    ''' <summary>
    ''' Relative to ~/admin/Column/, the path resolves to ~/admin/service/column.asmx.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ServiceReference
        Dim reference As New ServiceReference()
        reference.Path = "../service/column.asmx"
        Return reference
    End Function

    ''' <summary>
    ''' Fills the proxy's Services collection with the single service reference.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ServiceReferenceCollection)
        Dim reference As ServiceReference = __BuildControl__control3()
        __ctrl.Add(reference)
    End Sub

    ''' <summary>
    ''' Stores the proxy in the base class field before configuring it, so the field and the tree
    ''' share one instance. A ScriptManagerProxy only adds its references to the page's
    ''' ScriptManager, which ASP.NET AJAX needs to be present on the page.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManagerProxy2() As ScriptManagerProxy
        Dim proxy As New ScriptManagerProxy()
        ScriptManagerProxy2 = proxy
        proxy.TemplateControl = Me
        proxy.ID = "ScriptManagerProxy2"
        __BuildControl__control2(proxy.Services)
        Return proxy
    End Function

    ''' <summary>
    ''' Builder for the navigator content: the proxy is its only parsed child. The render delegate
    ''' then replaces normal child rendering, so all of this region's output comes from
    ''' __RenderContent1.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim proxy As ScriptManagerProxy = __BuildControlScriptManagerProxy2()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(proxy)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent1))
    End Sub

    ''' <summary>
    ''' Writes a markup slice, the client ID of the picture textbox, a second slice and then the
    ''' proxy. The slices are adjacent: 223325 + 655 = 223980, where the second one starts. The
    ''' ClientID read needs txtNaviPicture, which is created by __BuildControlContent2, so the
    ''' content template must be built before this renders.
    ''' </summary>
    Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        MyBase.WriteUTF8ResourceString(__w, 223325, 655, True)
        __w.Write(txtNaviPicture.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 223980, 313, False)
        ' Index 0 is the proxy, because __BuildControlContent1 adds no other child.
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf)
    End Sub

    ''' <summary>
    ''' A Label, not a TextBox, so this value is shown but not posted back for editing.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtColumnCode() As Label
        Dim label As New Label()
        txtColumnCode = label
        label.TemplateControl = Me
        ' Applies the theme skin before the ID and width are set, so the explicit values below
        ' override any the skin supplies.
        label.ApplyStyleSheetSkin(Me)
        label.ID = "txtColumnCode"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtColumnCName() As TextBox
        Dim box As New TextBox()
        txtColumnCName = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtColumnCName"
        box.Width = New Unit(200.0, UnitType.Pixel)
        Return box
    End Function

    ''' <summary>
    ''' The message is shown when the name box is empty.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As InputStringClientValidator
        Dim validator As New InputStringClientValidator()
        validator.ErrorMessage = "栏目名称不能为空"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputStringClientValidator = __BuildControl__control5()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Nullable False makes an empty value fail the container. The one string validator is added
    ''' last, after the target and summary IDs are set.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As ValidatorContainer
        Dim container As New ValidatorContainer()
        ValidatorContainer1 = container
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer1"
        ' "summary1" must stay equal to the summary control ID set in __BuildControlsummary1, as
        ' must the same value in __BuildControlValidatorContainer7.
        container.ContainerId = "summary1"
        container.Nullable = False
        ' The target is named by ID string, so renaming the textbox in
        ' __BuildControltxtColumnCName must be mirrored here.
        container.ControlToValidate = "txtColumnCName"
        __BuildControl__control4(container.Validators)
        Return container
    End Function

    ''' <summary>
    ''' Wraps the name box's validator container in a span, with whitespace literals on both sides
    ''' of it. The order box's container, unlike this one, sits beside its tip span rather than
    ''' inside it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtColumnCNameTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        txtColumnCNameTip = span
        span.TemplateControl = Me
        span.ID = "txtColumnCNameTip"
        Dim parser As IParserAccessor = span
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Dim container As ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(container)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtColumnAlias() As TextBox
        Dim box As New TextBox()
        txtColumnAlias = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtColumnAlias"
        box.Width = New Unit(200.0, UnitType.Pixel)
        Return box
    End Function

    ''' <summary>
    ''' The default "0" is numeric and non-empty, so an untouched order box passes
    ''' ValidatorContainer7.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtShowOrder() As TextBox
        Dim box As New TextBox()
        txtShowOrder = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtShowOrder"
        box.Text = "0"
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtShowOrderTip() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        txtShowOrderTip = span
        span.TemplateControl = Me
        span.ID = "txtShowOrderTip"
        Return span
    End Function

    ''' <summary>
    ''' Number validator whose message says the weight must be numeric.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As InputNumberClientValidator
        Dim validator As New InputNumberClientValidator()
        validator.ErrorMessage = "权重应为数字。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As ClientValidatorCollection)
        Dim validator As InputNumberClientValidator = __BuildControl__control7()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Shares the "summary1" container ID with ValidatorContainer1, so messages from both fields
    ''' collect in one summary.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer7() As ValidatorContainer
        Dim container As New ValidatorContainer()
        ValidatorContainer7 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer7"
        container.ContainerId = "summary1"
        container.Nullable = False
        ' Named by ID string, like the name box in __BuildControlValidatorContainer1; the number
        ' validator is tied to the order box created in __BuildControltxtShowOrder.
        container.ControlToValidate = "txtShowOrder"
        __BuildControl__control6(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblParent() As Literal
        Dim literalControl As New Literal()
        lblParent = literalControl
        literalControl.TemplateControl = Me
        literalControl.ID = "lblParent"
        Return literalControl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtNaviPicture() As TextBox
        Dim box As New TextBox()
        txtNaviPicture = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtNaviPicture"
        box.Width = New Unit(400.0, UnitType.Pixel)
        Return box
    End Function

    ''' <summary>
    ''' Value "1" is preselected, so a new form defaults to yes; the sibling item carries "0".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Selected = True
        item.Text = "是"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "否"
        Return item
    End Function

    ''' <summary>
    ''' Adds yes before no, so "1" is at index 0 and "0" at index 1 of the list.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As ListItemCollection)
        Dim yesItem As ListItem = __BuildControl__control9()
        __ctrl.Add(yesItem)
        Dim noItem As ListItem = __BuildControl__control10()
        __ctrl.Add(noItem)
    End Sub

    ''' <summary>
    ''' Flow layout with horizontal direction places the two radio buttons on one line without a
    ''' wrapping table.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlrblIsEnable() As RadioButtonList
        Dim list As New RadioButtonList()
        rblIsEnable = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "rblIsEnable"
        list.Width = New Unit(150.0, UnitType.Pixel)
        list.RepeatLayout = RepeatLayout.Flow
        list.RepeatDirection = RepeatDirection.Horizontal
        __BuildControl__control8(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As ListItem
        Dim item As New ListItem()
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
    ''' Same yes/no pair and order as __BuildControl__control8, again with "1" preselected.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As ListItemCollection)
        Dim yesItem As ListItem = __BuildControl__control12()
        __ctrl.Add(yesItem)
        Dim noItem As ListItem = __BuildControl__control13()
        __ctrl.Add(noItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrblShowInNavigator() As RadioButtonList
        Dim list As New RadioButtonList()
        rblShowInNavigator = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "rblShowInNavigator"
        list.Width = New Unit(150.0, UnitType.Pixel)
        list.RepeatDirection = RepeatDirection.Horizontal
        list.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control11(list.Items)
        Return list
    End Function

    ''' <summary>
    ''' Value "1" is labelled dynamic browsing and is not selected by default.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "动态浏览"
        Return item
    End Function

    ''' <summary>
    ''' Value "0", the static page option, is the preselected default here, the reverse of the two
    ''' yes/no lists.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Selected = True
        item.Text = "生成静态页"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As ListItemCollection)
        Dim dynamicItem As ListItem = __BuildControl__control15()
        __ctrl.Add(dynamicItem)
        Dim staticItem As ListItem = __BuildControl__control16()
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
        __BuildControl__control14(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtColumnHtmlPageName() As TextBox
        Dim box As New TextBox()
        txtColumnHtmlPageName = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtColumnHtmlPageName"
        box.Width = New Unit(300.0, UnitType.Pixel)
        Return box
    End Function

    ''' <summary>
    ''' MultiLine makes this a textarea, sized to 100 percent of its container's width and 300
    ''' pixels high. The "ckeditor" class is the only marker it carries.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtIntroduction() As TextBox
        Dim box As New TextBox()
        txtIntroduction = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtIntroduction"
        box.TextMode = TextBoxMode.MultiLine
        box.CssClass = "ckeditor"
        box.Width = New Unit(100.0, UnitType.Percentage)
        box.Height = New Unit(300.0, UnitType.Pixel)
        Return box
    End Function

    ''' <summary>
    ''' EnableClientValidate lets this button run the client validators before submitting; the back
    ''' button below leaves it unset.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlButton3() As Tordevik.Control.Button
        Dim button As New Tordevik.Control.Button()
        Button3 = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "Button3"
        button.Text = "提 交"
        button.EnableClientValidate = True
        ' On a new button the removal matches nothing, so the net result is exactly one
        ' subscription to the base class's btnOk_Click.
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
        ' Same remove-then-add pattern, which leaves a single subscription to btnBack_Click.
        RemoveHandler button.Click, AddressOf MyBase.btnBack_Click
        AddHandler button.Click, AddressOf MyBase.btnBack_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidParentId() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidParentId = hidden
        hidden.TemplateControl = Me
        hidden.ID = "hidParentId"
        ' Sets the type attribute through IAttributeAccessor so the rendered input carries
        ' type="hidden".
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        Return hidden
    End Function

    ''' <summary>
    ''' Summary that both validator containers point to by the ID "summary1".
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlsummary1() As ValidatorSummary
        Dim summary As New ValidatorSummary()
        summary1 = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "summary1"
        Return summary
    End Function

    ''' <summary>
    ''' The order of AddParsedSubObject calls is the render order, so markup slices and controls
    ''' alternate exactly as listed. The slices run end to end through the resource: 224293 + 676 =
    ''' 224969 and 224969 + 286 = 225255, up to 227887 + 445 = 228332.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' Starts right where the navigator's second slice ends: 223980 + 313 = 224293.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(224293, 676, False))
        Dim columnCodeLabel As Label = __BuildControltxtColumnCode()
        parser.AddParsedSubObject(columnCodeLabel)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(224969, 286, False))
        Dim columnNameBox As TextBox = __BuildControltxtColumnCName()
        parser.AddParsedSubObject(columnNameBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Dim columnNameTip As HtmlGenericControl = __BuildControltxtColumnCNameTip()
        parser.AddParsedSubObject(columnNameTip)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(225255, 286, False))
        Dim columnAliasBox As TextBox = __BuildControltxtColumnAlias()
        parser.AddParsedSubObject(columnAliasBox)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(225541, 286, False))
        Dim showOrderBox As TextBox = __BuildControltxtShowOrder()
        parser.AddParsedSubObject(showOrderBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Dim showOrderTip As HtmlGenericControl = __BuildControltxtShowOrderTip()
        parser.AddParsedSubObject(showOrderTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        ' Added after the tip span as a sibling, not nested inside it as ValidatorContainer1 is.
        Dim showOrderValidator As ValidatorContainer = __BuildControlValidatorContainer7()
        parser.AddParsedSubObject(showOrderValidator)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(225827, 286, False))
        Dim parentLiteral As Literal = __BuildControllblParent()
        parser.AddParsedSubObject(parentLiteral)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(226113, 314, False))
        Dim naviPictureBox As TextBox = __BuildControltxtNaviPicture()
        parser.AddParsedSubObject(naviPictureBox)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(226427, 484, False))
        Dim isEnableList As RadioButtonList = __BuildControlrblIsEnable()
        parser.AddParsedSubObject(isEnableList)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(226911, 326, False))
        Dim showInNavigatorList As RadioButtonList = __BuildControlrblShowInNavigator()
        parser.AddParsedSubObject(showInNavigatorList)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(227237, 308, False))
        Dim dynamicViewList As RadioButtonList = __BuildControlrblIsListDynamicView()
        parser.AddParsedSubObject(dynamicViewList)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(227545, 342, False))
        Dim htmlPageNameBox As TextBox = __BuildControltxtColumnHtmlPageName()
        parser.AddParsedSubObject(htmlPageNameBox)
        ' The last resource slice; the closing table, div and button wrapper markup after the
        ' introduction box is written as inline literals instead.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(227887, 445, True))
        Dim introductionBox As TextBox = __BuildControltxtIntroduction()
        parser.AddParsedSubObject(introductionBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                             " & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
        Dim submitButton As Tordevik.Control.Button = __BuildControlButton3()
        parser.AddParsedSubObject(submitButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim backButton As Tordevik.Control.Button = __BuildControlButton4()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
        ' Placed after the submit wrapper's closing divs, outside the button area.
        Dim parentIdHidden As HtmlInputHidden = __BuildControlhidParentId()
        parser.AddParsedSubObject(parentIdHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "  " & vbCrLf & "    "))
        Dim summaryControl As ValidatorSummary = __BuildControlsummary1()
        parser.AddParsedSubObject(summaryControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
    End Sub

    ''' <summary>
    ''' Configures the page itself: master, title and culture come first, then the two content
    ''' templates and two newline literals.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_column_singlecolumnedit_aspx)
        ' Relative to ~/admin/Column/, this is ~/admin/form.master, which matches the dependency
        ' listed in the constructor.
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        ' Runs before the templates are registered, so culture settings are in place before any
        ' template content is created.
        Me.InitializeCulture()
        ' The names "navigator" and "content" must match content placeholder IDs in the master
        ' page, or the master cannot place these templates.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    ''' <summary>
    ''' Order matters. The base setup runs first, and the string resource pointer (offset 0) must be
    ''' set before any resource slice is created or written. Only then is the tree built and the
    ''' shared dependency list attached.
    ''' </summary>
    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    ''' <summary>
    ''' Returns a fixed constant, so every instance of this page type reports the same hash.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 738832977
    End Function

    ''' <summary>
    ''' Passes the request straight to the base Page pipeline, which runs the init, load, event and
    ''' render stages.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
