' Builds the control tree and renders the markup for an admin form that adds a link column: code,
' name, alias, weight, parent, URL, picture, introduction and two yes/no choices, plus submit and
' back buttons wired to handlers in the base class. FrameworkInitialize points the page at its
' shared string resource, builds the tree, fills two content templates for the master page, and
' registers file dependencies. Each builder assigns a control to the matching base-class field,
' sets its ID and properties, and attaches children or client validators. Four validator
' containers report to summary1. The "content" template renders through a delegate that mixes
' literal HTML and resource slices with child controls fetched by index, so the order of children
' in __BuildControlContent2 must match the indices used in __RenderContent2.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Tordevik.Web.Manage.Column
Namespace Global.ASP
''' <summary>
''' Inherits linkcolumnadd, which supplies the control fields assigned below and the btnOk_Click and
''' btnBack_Click handlers wired to the two buttons. Implementing the IRequiresSessionState marker
''' makes ASP.NET load read-write session state for requests to this page.
''' </summary>
Public Class admin_column_linkcolumnadd_aspx
    Inherits linkcolumnadd
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' These three Shared fields live once per application domain. The first constructor to run
    ''' fills them, and later instances skip that work and reuse the loaded resource and dependency
    ''' list.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' FrameworkInitialize passes this object to SetStringResourcePointer, so the
    ''' WriteUTF8ResourceString calls in __RenderContent2 can read slices from it.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped list of the files this page depends on. FrameworkInitialize adds it to every
    ''' instance.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Column/linkcolumnadd.aspx"
        ' Only the first instance loads the resource and dependencies. Every instance still sets
        ' its own app-relative path on the line above.
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' In VB, Dim dependencies(3) declares an upper bound of 3, so the array has four
            ' slots, indices 0 to 3: the page, both master pages and the footer control. Adding a
            ' fifth file needs the bound raised to 4.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Column/linkcolumnadd.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' CType throws InvalidCastException if the request's profile object is of another type.
    ''' </summary>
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

    ''' <summary>
    ''' The path is relative to the page folder ~/admin/Column, so it resolves to
    ''' ~/admin/service/column.asmx. This is the same service whose CheckColumnCodeIsExists method
    ''' the Ajax validator calls.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ServiceReference
        Dim reference As New ServiceReference()
        reference.Path = "../service/column.asmx"
        Return reference
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ServiceReferenceCollection)
        Dim reference As ServiceReference = __BuildControl__control3()
        __ctrl.Add(reference)
    End Sub

    ''' <summary>
    ''' ScriptManagerProxy lets a content page register services with the ScriptManager that sits on
    ''' the master page. The proxy is stored in the base field before it is configured.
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
    ''' Fills the "navigator" template with a breadcrumb literal, then the proxy, then a line break.
    ''' No render delegate is set here, so these children render in the order they are added.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As IParserAccessor = __ctrl
        ' The breadcrumb reads home, then column management, then add link column. Its relative
        ' href points to columnlist.aspx in the same folder as this page.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt; <a href=""columnlist.aspx"">栏目管理</a> &gt; 新增链接栏目" & vbCrLf & "    "))
        Dim proxy As ScriptManagerProxy = __BuildControlScriptManagerProxy2()
        parser.AddParsedSubObject(proxy)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    ''' <summary>
    ''' ValidatorContainer3 names this ID as its ControlToValidate, and __RenderContent2 writes the
    ''' box's ClientID into the page script. Renaming the ID therefore affects both.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtColumnCode() As TextBox
        Dim box As New TextBox()
        txtColumnCode = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtColumnCode"
        box.Width = New Unit(200.0R, UnitType.Pixel)
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtColumnCodeTip() As HtmlGenericControl
        Dim tip As New HtmlGenericControl("span")
        txtColumnCodeTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtColumnCodeTip"
        Return tip
    End Function

    ''' <summary>
    ''' On the client this validator calls CheckColumnCodeIsExists on the column service. It runs
    ''' the script function named checkbeforeAjaxCall before the call and passes the result to
    ''' checkfun. The error text says the column code is already taken. The function names are plain
    ''' strings, so renaming the script functions must be matched here.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Tordevik.Control.Validator.AjaxClientValidator
        Dim validator As New Tordevik.Control.Validator.AjaxClientValidator()
        validator.Url = "../service/column.asmx/CheckColumnCodeIsExists"
        validator.BeforeAjaxCall = "checkbeforeAjaxCall"
        validator.Callback = "checkfun"
        validator.ErrorMessage = "栏目编号已被占用"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.AjaxClientValidator = __BuildControl__control5()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Binds the Ajax validator to txtColumnCode. Its description tells the user that a code is
    ''' generated automatically when the field is left blank. It is added straight to the content,
    ''' at index 2.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer3() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer3 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer3"
        container.Description = "如果不填，则系统自动生成编号"
        container.ControlToValidate = "txtColumnCode"
        ' ContainerId must equal the summary's ID "summary1", which is set where summary1 is
        ' built. All four validator containers report to that summary.
        container.ContainerId = "summary1"
        __BuildControl__control4(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As ServiceReference
        Dim reference As New ServiceReference()
        reference.Path = "../service/validaterandomcode.asmx"
        Return reference
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As ServiceReferenceCollection)
        Dim reference As ServiceReference = __BuildControl__control7()
        __ctrl.Add(reference)
    End Sub

    ''' <summary>
    ''' A second proxy that registers validaterandomcode.asmx, which resolves to ~/admin/service/
    ''' the same way column.asmx does. It sits at content index 3.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManagerProxy1() As ScriptManagerProxy
        Dim proxy As New ScriptManagerProxy()
        ScriptManagerProxy1 = proxy
        proxy.TemplateControl = Me
        proxy.ID = "ScriptManagerProxy1"
        __BuildControl__control6(proxy.Services)
        Return proxy
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtColumnCName() As TextBox
        Dim box As New TextBox()
        txtColumnCName = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtColumnCName"
        box.Width = New Unit(200.0R, UnitType.Pixel)
        Return box
    End Function

    ''' <summary>
    ''' Checks for a non-empty string. The message says the column name cannot be empty.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "栏目名称不能为空"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control9()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Unlike containers 3 and 4, this container is not added to the content directly.
    ''' __BuildControltxtColumnCNameTip nests it inside the txtColumnCNameTip span, so it renders
    ''' inside that span.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer1 = container
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer1"
        container.ContainerId = "summary1"
        container.Nullable = False
        container.Description = "栏目名称"
        container.ControlToValidate = "txtColumnCName"
        __BuildControl__control8(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtColumnCNameTip() As HtmlGenericControl
        Dim tip As New HtmlGenericControl("span")
        txtColumnCNameTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtColumnCNameTip"
        Dim parser As IParserAccessor = tip
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim container As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(container)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Return tip
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtColumnAlias() As TextBox
        Dim box As New TextBox()
        txtColumnAlias = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtColumnAlias"
        box.Width = New Unit(200.0R, UnitType.Pixel)
        Return box
    End Function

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
    Private Function __BuildControl__control11() As Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As New Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "权重应为数字。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control11()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer7() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer7 = container
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer7"
        container.ContainerId = "summary1"
        container.Nullable = False
        container.Description = "栏目权重"
        container.ControlToValidate = "txtShowOrder"
        __BuildControl__control10(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtShowOrderTip() As HtmlGenericControl
        Dim tip As New HtmlGenericControl("span")
        txtShowOrderTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtShowOrderTip"
        Dim parser As IParserAccessor = tip
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim container As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer7()
        parser.AddParsedSubObject(container)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Return tip
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblParent() As Literal
        Dim parentLabel As New Literal()
        lblParent = parentLabel
        parentLabel.TemplateControl = Me
        parentLabel.ID = "lblParent"
        Return parentLabel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtUrlAddress() As TextBox
        Dim box As New TextBox()
        txtUrlAddress = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtUrlAddress"
        box.Width = New Unit(400.0R, UnitType.Pixel)
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtUrlAddressTip() As HtmlGenericControl
        Dim tip As New HtmlGenericControl("span")
        txtUrlAddressTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtUrlAddressTip"
        Dim parser As IParserAccessor = tip
        parser.AddParsedSubObject(New LiteralControl("栏目的URL地址 "))
        Return tip
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "链接地址不能为空。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control12(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control13()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer4() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer4 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer4"
        container.ContainerId = "summary1"
        container.Nullable = False
        container.Description = "栏目的URL地址"
        container.ControlToValidate = "txtUrlAddress"
        __BuildControl__control12(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtNaviPicture() As TextBox
        Dim box As New TextBox()
        txtNaviPicture = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtNaviPicture"
        box.Width = New Unit(300.0R, UnitType.Pixel)
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtIntroduction() As TextBox
        Dim box As New TextBox()
        txtIntroduction = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtIntroduction"
        box.Width = New Unit(100.0R, UnitType.Percentage)
        box.Height = New Unit(300.0R, UnitType.Pixel)
        Return box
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

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As ListItemCollection)
        Dim yesItem As ListItem = __BuildControl__control15()
        __ctrl.Add(yesItem)
        Dim noItem As ListItem = __BuildControl__control16()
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
        list.RepeatLayout = RepeatLayout.Flow
        list.RepeatDirection = RepeatDirection.Horizontal
        __BuildControl__control14(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Selected = True
        item.Text = "是"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "否"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal __ctrl As ListItemCollection)
        Dim yesItem As ListItem = __BuildControl__control18()
        __ctrl.Add(yesItem)
        Dim noItem As ListItem = __BuildControl__control19()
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
        __BuildControl__control17(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlsummary1() As Tordevik.Control.Validator.ValidatorSummary
        Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
        summary1 = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "summary1"
        Return summary
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlButton7() As Tordevik.Control.Button
        Dim okButton As New Tordevik.Control.Button()
        Button7 = okButton
        okButton.TemplateControl = Me
        okButton.ApplyStyleSheetSkin(Me)
        okButton.ID = "Button7"
        okButton.Text = "提 交"
        okButton.EnableClientValidate = True
        ' Removing the handler before adding it keeps btnOk_Click subscribed at most once, even if
        ' this builder runs again on the same button. Removing a handler that was never attached
        ' does nothing.
        RemoveHandler okButton.Click, AddressOf MyBase.btnOk_Click
        AddHandler okButton.Click, AddressOf MyBase.btnOk_Click
        Return okButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlButton8() As Tordevik.Control.Button
        Dim backButton As New Tordevik.Control.Button()
        Button8 = backButton
        backButton.TemplateControl = Me
        backButton.ApplyStyleSheetSkin(Me)
        backButton.ID = "Button8"
        backButton.Text = "返 回"
        ' The same remove-then-add pairing, applied to btnBack_Click.
        RemoveHandler backButton.Click, AddressOf MyBase.btnBack_Click
        AddHandler backButton.Click, AddressOf MyBase.btnBack_Click
        Return backButton
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidParentId() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidParentId = hidden
        hidden.TemplateControl = Me
        hidden.ID = "hidParentId"
        ' Sets the type attribute explicitly through IAttributeAccessor, in the same way
        ' attributes written in markup are applied.
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim codeBox As TextBox = __BuildControltxtColumnCode()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(codeBox)
        Dim codeTip As HtmlGenericControl = __BuildControltxtColumnCodeTip()
        parser.AddParsedSubObject(codeTip)
        Dim codeContainer As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer3()
        parser.AddParsedSubObject(codeContainer)
        Dim proxy As ScriptManagerProxy = __BuildControlScriptManagerProxy1()
        parser.AddParsedSubObject(proxy)
        Dim nameBox As TextBox = __BuildControltxtColumnCName()
        parser.AddParsedSubObject(nameBox)
        Dim nameTip As HtmlGenericControl = __BuildControltxtColumnCNameTip()
        parser.AddParsedSubObject(nameTip)
        Dim aliasBox As TextBox = __BuildControltxtColumnAlias()
        parser.AddParsedSubObject(aliasBox)
        Dim orderBox As TextBox = __BuildControltxtShowOrder()
        parser.AddParsedSubObject(orderBox)
        Dim orderTip As HtmlGenericControl = __BuildControltxtShowOrderTip()
        parser.AddParsedSubObject(orderTip)
        Dim parentLabel As Literal = __BuildControllblParent()
        parser.AddParsedSubObject(parentLabel)
        Dim urlBox As TextBox = __BuildControltxtUrlAddress()
        parser.AddParsedSubObject(urlBox)
        Dim urlTip As HtmlGenericControl = __BuildControltxtUrlAddressTip()
        parser.AddParsedSubObject(urlTip)
        Dim urlContainer As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer4()
        parser.AddParsedSubObject(urlContainer)
        Dim pictureBox As TextBox = __BuildControltxtNaviPicture()
        parser.AddParsedSubObject(pictureBox)
        Dim introductionBox As TextBox = __BuildControltxtIntroduction()
        parser.AddParsedSubObject(introductionBox)
        Dim enableList As RadioButtonList = __BuildControlrblIsEnable()
        parser.AddParsedSubObject(enableList)
        Dim navigatorList As RadioButtonList = __BuildControlrblShowInNavigator()
        parser.AddParsedSubObject(navigatorList)
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsummary1()
        parser.AddParsedSubObject(summary)
        Dim okButton As Tordevik.Control.Button = __BuildControlButton7()
        parser.AddParsedSubObject(okButton)
        Dim backButton As Tordevik.Control.Button = __BuildControlButton8()
        parser.AddParsedSubObject(backButton)
        Dim parentHidden As HtmlInputHidden = __BuildControlhidParentId()
        parser.AddParsedSubObject(parentHidden)
        ' Replaces normal child rendering with __RenderContent2. The static HTML between controls
        ' comes from that method, and children render only where it calls them by index.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent2))
    End Sub

    ''' <summary>
    ''' parameterContainer is the content control filled by __BuildControlContent2. Each row writes
    ''' a label cell, then renders the matching children, then closes the row.
    ''' </summary>
    Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        ' The two numbers after the writer are an offset and a length into the string resource.
        ' The slices are contiguous: 219125 + 339 = 219464, which is where the next slice starts,
        ' and the same holds for 219758, 220122, 220490 and 221486. The final Boolean tells
        ' whether the slice is pure ASCII.
        MyBase.WriteUTF8ResourceString(__w, 219125, 339, False)
        parameterContainer.Controls(0).RenderControl(__w)
        ' The checkbox is checked by default and calls the script function systemCode when
        ' clicked. It renders between the code box at index 0 and its tip span at index 1.
        __w.Write(vbCrLf & "                    <input type=""checkbox"" id=""cheSystemCode"" onclick=""systemCode()"" checked=""checked"" />自动生成" & vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 219464, 294, True)
        ' ClientID is written instead of ID because controls inside a master-page content area get
        ' prefixed client IDs. Writing it between two resource slices lets the page script find
        ' the code box.
        __w.Write(txtColumnCode.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 219758, 364, True)
        ' Index 3 is ScriptManagerProxy1. It sits after the code validator and before the name
        ' row.
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    栏目名称" & vbCrLf &
                  "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    栏目别名" & vbCrLf &
                  "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    栏目权重" & vbCrLf &
                  "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(8).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    父栏目" & vbCrLf &
                  "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Index 9 is lblParent, written alone in the parent-column cell.
        parameterContainer.Controls(9).RenderControl(__w)
        __w.Write(vbCrLf & "                 " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    链接地址" & vbCrLf &
                  "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Indices 10, 11 and 12 are urlBox, urlTip and ValidatorContainer4. They share one cell,
        ' separated by line breaks.
        parameterContainer.Controls(10).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(11).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(12).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    栏目图片" & vbCrLf &
                  "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Index 13 is the picture box. The resource slice that follows continues that row's markup
        ' up to the introduction box at index 14.
        parameterContainer.Controls(13).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 220122, 368, False)
        parameterContainer.Controls(14).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    是否启用" & vbCrLf &
                  "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(15).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    是否在导航中显示" & vbCrLf &
                  "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(16).RenderControl(__w)
        __w.Write(vbCrLf & "                    " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        ")
        ' Index 17 is summary1, placed after the closing table tag.
        parameterContainer.Controls(17).RenderControl(__w)
        __w.Write(vbCrLf & "    </div>" & vbCrLf & "    <div class=""submitWrap"">" & vbCrLf & "        ")
        ' Indices 18 and 19 are the submit and back buttons, separated by a non-breaking space
        ' inside the submitWrap div.
        parameterContainer.Controls(18).RenderControl(__w)
        __w.Write(vbCrLf & "        &nbsp;" & vbCrLf & "        ")
        parameterContainer.Controls(19).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 220490, 996, True)
        ' The code box's ClientID is written a second time, inside the script that follows the
        ' buttons.
        __w.Write(txtColumnCode.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 221486, 269, True)
        ' The literal that follows begins with a quote and a semicolon, so this ClientID ends a
        ' quoted string in the script just before finder.Popup() runs. successImgFile then writes
        ' the chosen url into whichever element's id arrives in data["selectFunctionData"].
        __w.Write(txtNaviPicture.ClientID)
        __w.Write(""";" & vbCrLf & "            finder.Popup();" & vbCrLf & "        }" & vbCrLf & vbCrLf &
                  "        function successImgFile(url, data) {" & vbCrLf &
                  "            //成功选择文件后要调用的函数" & vbCrLf &
                  "            document.getElementById(data[""selectFunctionData""]).value = url;" & vbCrLf &
                  "        }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf & "    ")
        ' Index 20 is hidParentId, rendered after the script.
        parameterContainer.Controls(20).RenderControl(__w)
        __w.Write(vbCrLf & "     " & vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_column_linkcolumnadd_aspx)
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        ' These two line-break literals are the page's only direct children; the content templates
        ' supply the rest.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1477603500
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
