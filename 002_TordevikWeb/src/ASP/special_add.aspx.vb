' Builds the admin form for adding a special: a fixed breadcrumb for the master page's navigator
' slot and, in its content slot, text boxes, option lists, client-side validators, template
' pickers and Save and Return buttons. The constructor reads a string resource and a wrapped list
' of file dependencies once for the type, and FrameworkInitialize then points each instance at
' that resource, builds the control tree and registers the dependencies. __BuildControlTree
' registers two content templates whose builder methods create each control, store it in the page
' field of the same name and add it to a container in a fixed order. Render methods then write
' static markup from consecutive slices of the resource, the ClientIDs that inline script needs,
' and the child controls by index, so the add order and the render indices must stay in step. Both
' buttons' click handlers live in the base class, and all six validator containers report to the
' sumMenu summary.
Imports Tordevik.Web
Imports System.Web
Imports System.Web.UI 
Namespace Global.ASP
Partial Class admin_special_special_add_aspx
    Inherits Tordevik.Web.Manage.Special.special_add
    Implements IHttpHandler, System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Shared by every instance of the page. Only the first construction fills __stringResource and
    ''' __fileDependencies; later instances reuse them.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds the object returned by ReadStringResource. SetStringResourcePointer in
    ''' FrameworkInitialize hands it to each instance, and every WriteUTF8ResourceString offset in
    ''' the render methods is a position inside it.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Holds the wrapped form of the four dependency paths. It is built once in the constructor and
    ''' passed to AddWrappedFileDependencies on every request by FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    ''' <summary>
    ''' FrameworkInitialize is an instance method, so it can only run after this constructor has
    ''' returned, which means it always finds both shared fields filled.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Sub New()
        ' This runs on every construction, before the once-only block, so each instance gets its
        ' own virtual path.
        MyBase.AppRelativeVirtualPath = "~/admin/Special/special_add.aspx"
        If Not __initialized Then
            ' ReadStringResource is a TemplateControl method that returns the string resource for
            ' this page type. It is called here only while the flag is False, and the result is
            ' kept in the shared field.
            __stringResource = MyBase.ReadStringResource()
            ' A VB array bound of 3 gives four slots, indices 0 to 3, one for each file listed
            ' below.
            Dim dependencies As String() = New String(3) {}
            ' The first entry is the page's own markup, the same path that is set as
            ' AppRelativeVirtualPath above.
            dependencies(0) = "~/admin/Special/special_add.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' The page depends on its own markup, both master pages and the footer control, and a
            ' change to any of them makes the page stale. A new master page or user control used
            ' by the markup needs its own slot here, and the array bound must be raised to match.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            ' The flag is set last. If ReadStringResource or GetWrappedFileDependencies throws,
            ' the flag stays False and the next construction repeats the whole block.
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Fills the "navigator" area with a fixed breadcrumb. The link is relative, so
    ''' speciallist.aspx resolves inside admin/Special.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        ' Viewing the container through IParserAccessor lets AddParsedSubObject add children the
        ' way the page parser would. The container is the navigator content passed in by the
        ' template builder that __BuildControlTree registers.
        Dim parser As IParserAccessor = __ctrl
        ' LiteralControl writes its text without HTML encoding, so the &gt; entities reach the
        ' browser unchanged and show as ">", and the anchor is live markup. The text is fixed, so
        ' the breadcrumb is the same on every request.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt; <a href=""speciallist.aspx"">" & vbCrLf & "        专题管理</a> &gt; 新增专题" & vbCrLf))
    End Sub

    ''' <summary>
    ''' Builder methods in this class share one pattern: create the control, store it in the page
    ''' field of the same name, tie it to this page through TemplateControl, apply the theme skin,
    ''' set its ID, then return it so that the caller decides where it goes in the tree.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSpecialName() As Tordevik.Control.TextBox
        Dim box As New Tordevik.Control.TextBox()
        ' The field is assigned before the box is configured, so the field and the tree hold the
        ' same instance. __RenderContent2 later reads txtSpecialName.ClientID through this field.
        txtSpecialName = box
        box.TemplateControl = Me
        ' ApplyStyleSheetSkin runs before ID and Width are set, so the values set below win over
        ' any value the theme skin gives the same property.
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtSpecialName"
        box.Width = New WebControls.Unit(300.0, WebControls.UnitType.Pixel)
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSpecialNameTip() As HtmlControls.HtmlGenericControl
        ' The tip span is built empty, with only an ID. This differs from the template tips
        ' further down, which carry fixed text.
        Dim tip As New HtmlControls.HtmlGenericControl("span")
        txtSpecialNameTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtSpecialNameTip"
        Return tip
    End Function

    ''' <summary>
    ''' The special name is checked with bounds 1 and 100, and its message asks the user to enter a
    ''' name.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
        ' Only the bounds are set on this validator, with no Regex. This differs from the code
        ' validator, which has only a Regex, and the show-order validator, which has both.
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.LowerBound = 1
        validator.UpperBound = 100
        validator.ErrorMessage = "请输入专题名称"
        Return validator
    End Function

    ''' <summary>
    ''' This method creates no container of its own. It receives the Validators collection of
    ''' ValidatorContainer1 and fills it with the single check from __BuildControl__control3.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control3()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' A container ties its validators to one box through that box's server ID. Every container on
    ''' this page sends its messages to the summary whose ID is sumMenu, which __BuildControlsumMenu
    ''' creates. Renaming either ID breaks the link.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer1 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer1"
        container.ContainerId = "sumMenu"
        container.ControlToValidate = "txtSpecialName"
        ' The collection is filled after ControlToValidate and ContainerId are set, so every
        ' validator added to it is tied to txtSpecialName and reports to sumMenu through this
        ' container.
        __BuildControl__control2(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSpecialCode() As Tordevik.Control.TextBox
        ' The code box is built the same way as the name box. Because the width of 300 px is set
        ' after the skin is applied, the theme cannot change it.
        Dim box As New Tordevik.Control.TextBox()
        txtSpecialCode = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtSpecialCode"
        box.Width = New WebControls.Unit(300.0, WebControls.UnitType.Pixel)
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSpecialCodeTip() As HtmlControls.HtmlGenericControl
        Dim tip As New HtmlControls.HtmlGenericControl("span")
        txtSpecialCodeTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtSpecialCodeTip"
        Return tip
    End Function

    ''' <summary>
    ''' Allowed characters are letters, digits, underscore and hyphen. The hyphen is escaped so it
    ''' is not read as a range inside the character class.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Tordevik.Control.Validator.InputStringClientValidator
        ' No bounds are set here, unlike the name and show-order validators, so the Regex alone
        ' describes an accepted code.
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "专题编号不能为空，编号可以包含字母、数字、下划线、短横线"
        validator.Regex = "[a-zA-Z0-9_\-]+"
        Return validator
    End Function

    ''' <summary>
    ''' The URL is relative to this page in admin/Special, so it resolves to
    ''' admin/service/special.asmx/CheckSpecialCodeIsExists. BeforeAjaxCall and Callback name
    ''' browser functions, checkbeforeAjaxCall and checkfun, which must exist in the page script
    ''' under exactly these names.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As Tordevik.Control.Validator.AjaxClientValidator
        Dim validator As New Tordevik.Control.Validator.AjaxClientValidator()
        ' An .asmx path followed by /MethodName is the standard ASP.NET form for calling a single
        ' web service method over HTTP, here CheckSpecialCodeIsExists.
        validator.Url = "../service/special.asmx/CheckSpecialCodeIsExists"
        validator.BeforeAjaxCall = "checkbeforeAjaxCall"
        validator.Callback = "checkfun"
        validator.ErrorMessage = "编号已经存在"
        Return validator
    End Function

    ''' <summary>
    ''' The format check is added first and the existence query second, so the collection keeps them
    ''' in that order.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim inputValidator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control5()
        __ctrl.Add(inputValidator)
        Dim ajaxValidator As Tordevik.Control.Validator.AjaxClientValidator = __BuildControl__control6()
        __ctrl.Add(ajaxValidator)
    End Sub

    ''' <summary>
    ''' Nullable False marks the special code as required. NullMessage is the text shown when the
    ''' box is empty.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer10() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer10 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer10"
        container.ContainerId = "sumMenu"
        container.Description = "编号可以包含字母、数字、下划线、短横线"
        container.Nullable = False
        container.ControlToValidate = "txtSpecialCode"
        container.NullMessage = "编号不能为空"
        ' This is the only container on the page that receives two validators; each of the others
        ' receives exactly one. Nullable and NullMessage are set before the collection is filled.
        __BuildControl__control4(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlparentName() As WebControls.Label
        ' No Text is set, so the label renders empty unless page code assigns it. It sits at index
        ' 6 of the content container.
        Dim label As New WebControls.Label()
        parentName = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "parentName"
        Return label
    End Function

    ''' <summary>
    ''' The default "0" passes the show-order check: it matches [0-9]+ and lies within the bounds 0
    ''' and 50.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControltxtShowOrder() As Tordevik.Control.TextBox
        Dim box As New Tordevik.Control.TextBox()
        txtShowOrder = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtShowOrder"
        box.Text = "0"
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtShowOrderTip() As HtmlControls.HtmlGenericControl
        Dim tip As New HtmlControls.HtmlGenericControl("span")
        txtShowOrderTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtShowOrderTip"
        Return tip
    End Function

    ''' <summary>
    ''' Show order accepts digits only, with bounds 0 and 50. The container's description says a
    ''' larger value sorts earlier.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
        validator.LowerBound = 0
        validator.UpperBound = 50
        validator.ErrorMessage = "请输入正确的专题权重"
        ' This is the only validator on the page that sets both a Regex and bounds.
        validator.Regex = "[0-9]+"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control8()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer4() As Tordevik.Control.Validator.ValidatorContainer
        ' Like ValidatorContainer1, this container never sets Nullable, so the type's default
        ' applies. It is also the only container on the page that sets a SuccessMessage.
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer4 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer4"
        container.ContainerId = "sumMenu"
        container.Description = " 权重越大排列越靠前，只能输入数字"
        container.ControlToValidate = "txtShowOrder"
        container.SuccessMessage = "专题权重输入正确"
        __BuildControl__control7(container.Validators)
        Return container
    End Function

    ''' <summary>
    ''' The server reads these items as the strings "1" (enabled, selected by default) and "0"
    ''' (disabled).
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As WebControls.ListItem
        Dim item As New WebControls.ListItem()
        item.Text = "启用"
        item.Value = "1"
        ' Selected makes "1" the choice on first load. On a postback, RadioButtonList restores its
        ' selection from the posted form data, so the posted value replaces this default.
        item.Selected = True
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As WebControls.ListItem
        Dim item As New WebControls.ListItem()
        item.Text = "不启用"
        item.Value = "0"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As WebControls.ListItemCollection)
        ' Add order sets item indices. "1" becomes index 0 and "0" becomes index 1, the reverse of
        ' their numeric values, so code that reads SelectedIndex gets a different number from code
        ' that reads SelectedValue.
        Dim enabledItem As WebControls.ListItem = __BuildControl__control10()
        __ctrl.Add(enabledItem)
        Dim disabledItem As WebControls.ListItem = __BuildControl__control11()
        __ctrl.Add(disabledItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlradioIsEnable() As WebControls.RadioButtonList
        Dim list As New WebControls.RadioButtonList()
        radioIsEnable = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "radioIsEnable"
        ' Two columns for two items put both choices on one line.
        list.RepeatColumns = 2
        ' Flow layout renders the items inside span elements instead of a table.
        list.RepeatLayout = WebControls.RepeatLayout.Flow
        __BuildControl__control9(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlradioIsEnableTip() As HtmlControls.HtmlGenericControl
        Dim tip As New HtmlControls.HtmlGenericControl("span")
        radioIsEnableTip = tip
        tip.TemplateControl = Me
        tip.ID = "radioIsEnableTip"
        Return tip
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlcheckAllowContent() As WebControls.CheckBox
        Dim check As New WebControls.CheckBox()
        checkAllowContent = check
        check.TemplateControl = Me
        check.ApplyStyleSheetSkin(Me)
        check.ID = "checkAllowContent"
        check.Text = "允许添加内容"
        ' Checked True is the first-load default. On a postback the CheckBox takes its state from
        ' the posted form, so an unticked box comes back False.
        check.Checked = True
        Return check
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtNaviPicture() As WebControls.TextBox
        ' This box and the next two use the plain ASP.NET TextBox. No validator container on the
        ' page targets any of the three. txtNaviPicture's ClientID is written into the content
        ' script by __RenderContent2.
        Dim box As New WebControls.TextBox()
        txtNaviPicture = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtNaviPicture"
        box.Width = New WebControls.Unit(300.0, WebControls.UnitType.Pixel)
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtNaviPosition() As WebControls.TextBox
        Dim box As New WebControls.TextBox()
        txtNaviPosition = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.Width = New WebControls.Unit(100.0, WebControls.UnitType.Percentage)
        box.Height = New WebControls.Unit(60.0, WebControls.UnitType.Pixel)
        box.ID = "txtNaviPosition"
        ' MultiLine renders a textarea. The content script reads this element's value through its
        ' ClientID, next to the value of hiddenNaivPosition.
        box.TextMode = WebControls.TextBoxMode.MultiLine
        Return box
    End Function

    ''' <summary>
    ''' The ID keeps the spelling "Naiv". The content script reads this field by its ClientID, so
    ''' the ID cannot be renamed on its own.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlhiddenNaivPosition() As WebControls.HiddenField
        Dim hidden As New WebControls.HiddenField()
        hiddenNaivPosition = hidden
        hidden.TemplateControl = Me
        hidden.ID = "hiddenNaivPosition"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtIntroduction() As WebControls.TextBox
        Dim box As New WebControls.TextBox()
        txtIntroduction = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtIntroduction"
        box.Width = New WebControls.Unit(100.0, WebControls.UnitType.Percentage)
        box.Height = New WebControls.Unit(300.0, WebControls.UnitType.Pixel)
        box.CssClass = "ckeditor"
        ' MultiLine renders a textarea 300 px tall at full width, and the class ckeditor is
        ' written onto that element as its class attribute.
        box.TextMode = WebControls.TextBoxMode.MultiLine
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtMetaKeywords() As Tordevik.Control.TextBox
        ' The meta keywords box is single-line and full width. No validator container targets it.
        Dim box As New Tordevik.Control.TextBox()
        txtMetaKeywords = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtMetaKeywords"
        box.Width = New WebControls.Unit(100.0, WebControls.UnitType.Percentage)
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtMetaDescription() As Tordevik.Control.TextBox
        Dim box As New Tordevik.Control.TextBox()
        txtMetaDescription = box
        box.TemplateControl = Me
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtMetaDescription"
        box.Height = New WebControls.Unit(60.0, WebControls.UnitType.Pixel)
        box.Width = New WebControls.Unit(100.0, WebControls.UnitType.Percentage)
        box.TextMode = WebControls.TextBoxMode.MultiLine
        box.MaxLength = 500
        Return box
    End Function

    ''' <summary>
    ''' "1" means dynamic viewing and "0" means writing static files. Static is selected by default,
    ''' which is why the dynamic template row starts hidden. selectIsDynamic runs on click, so the
    ''' rows switch in the browser without a postback.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As WebControls.ListItem
        Dim item As New WebControls.ListItem()
        item.Text = "动态浏览"
        item.Value = "1"
        ' SetAttribute through IAttributeAccessor stores onclick in the item's attribute
        ' collection, which the list renders with that item. Both publish items share the handler,
        ' and each passes itself through this.
        CType(item, IAttributeAccessor).SetAttribute("onclick", "selectIsDynamic(this)")
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As WebControls.ListItem
        Dim item As New WebControls.ListItem()
        item.Text = "生成静态文件"
        item.Value = "0"
        item.Selected = True
        CType(item, IAttributeAccessor).SetAttribute("onclick", "selectIsDynamic(this)")
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control12(ByVal __ctrl As WebControls.ListItemCollection)
        Dim dynamicItem As WebControls.ListItem = __BuildControl__control13()
        __ctrl.Add(dynamicItem)
        Dim staticItem As WebControls.ListItem = __BuildControl__control14()
        __ctrl.Add(staticItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlradioIsDynamic() As WebControls.RadioButtonList
        Dim list As New WebControls.RadioButtonList()
        radioIsDynamic = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "radioIsDynamic"
        list.RepeatLayout = WebControls.RepeatLayout.Flow
        ' Flow layout with Horizontal direction places the items side by side in spans.
        ' radioIsEnable gets the same one-line result through RepeatColumns 2 instead.
        list.RepeatDirection = WebControls.RepeatDirection.Horizontal
        __BuildControl__control12(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As HtmlControls.HtmlTableCell
        Dim cell As New HtmlControls.HtmlTableCell("td")
        ' HtmlTableCell renders attributes set this way exactly as given, so class and style
        ' appear directly on the td tag.
        CType(cell, IAttributeAccessor).SetAttribute("class", "textright")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 100px")
        Dim parser As IParserAccessor = cell
        ' The label text is the cell's only child. The leading and trailing whitespace only shapes
        ' the HTML output.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            专题文件名" & vbCrLf & "                        "))
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSpecialHtmlPageName() As Tordevik.Control.TextBox
        Dim box As New Tordevik.Control.TextBox()
        txtSpecialHtmlPageName = box
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtSpecialHtmlPageName"
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSpecialHtmlPageNameTip() As HtmlControls.HtmlGenericControl
        Dim tip As New HtmlControls.HtmlGenericControl("span")
        txtSpecialHtmlPageNameTip = tip
        tip.ID = "txtSpecialHtmlPageNameTip"
        ' The tip carries fixed text saying that the default file name is index.html, styled by
        ' class msgNormal. The literal is its only child.
        CType(tip, IAttributeAccessor).SetAttribute("class", "msgNormal")
        Dim parser As IParserAccessor = tip
        parser.AddParsedSubObject(New LiteralControl("专题文件名，默认为index.html" & vbCrLf & "                            "))
        Return tip
    End Function

    ''' <summary>
    ''' ClientFunction names the browser function validateSpecialHtmlPageName. The script that
    ''' __Render__control17 writes tests this box through checkFileName.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As Tordevik.Control.Validator.CustomClientValidator
        Dim validator As New Tordevik.Control.Validator.CustomClientValidator()
        validator.ClientFunction = "validateSpecialHtmlPageName"
        validator.ErrorMessage = "文件名不能为空，或者包含有不允许的字符。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control18(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.CustomClientValidator = __BuildControl__control19()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainertxtSpecialHtmlPageName() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainertxtSpecialHtmlPageName = container
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainertxtSpecialHtmlPageName"
        container.ContainerId = "sumMenu"
        container.Description = "专题页静态文件名"
        container.ControlToValidate = "txtSpecialHtmlPageName"
        ' Nullable False makes the file name required at the container level. The custom client
        ' function is a second check, whose message covers both an empty name and disallowed
        ' characters.
        container.Nullable = False
        __BuildControl__control18(container.Validators)
        Return container
    End Function

    ''' <summary>
    ''' The box, tip and container are added in that order, and __Render__control17 reads them back
    ''' as Controls(0), (1) and (2).
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As HtmlControls.HtmlTableCell
        Dim cell As New HtmlControls.HtmlTableCell("td")
        Dim box As Tordevik.Control.TextBox = __BuildControltxtSpecialHtmlPageName()
        Dim parser As IParserAccessor = cell
        ' The cell holds nothing but these three children, so Controls indices 0 to 2 cover all of
        ' it.
        parser.AddParsedSubObject(box)
        Dim tip As HtmlControls.HtmlGenericControl = __BuildControltxtSpecialHtmlPageNameTip()
        parser.AddParsedSubObject(tip)
        Dim container As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainertxtSpecialHtmlPageName()
        parser.AddParsedSubObject(container)
        ' With a render method delegate set, the cell no longer renders its children by itself.
        ' Only the RenderControl calls inside __Render__control17 put them into the output, so a
        ' child that is added here but not rendered there never appears. The td tags themselves
        ' still render normally.
        cell.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control17))
        Return cell
    End Function

    ''' <summary>
    ''' Moving an add in __BuildControl__control17 changes which control renders in which slot. The
    ''' box's ClientID goes into a script string so the script finds the rendered element rather
    ''' than the server ID.
    ''' </summary>
    Private Sub __Render__control17(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(2).RenderControl(__w)
        ' The offset and length select a slice of the shared string resource read in the
        ' constructor. Both numbers must stay in step with that resource.
        MyBase.WriteUTF8ResourceString(__w, 306910, 374, False)
        __w.Write(txtSpecialHtmlPageName.ClientID)
        ' The literal starts with a closing quote and a semicolon, so it completes the script
        ' string that was left open just before the ClientID. The function then returns whatever
        ' checkFileName reports for the value of the element with that ID, and the script element
        ' is closed.
        __w.Write(""";" & vbCrLf & "                                    return checkFileName($(""#"" + id).val());" & vbCrLf & "                                }" & vbCrLf & "                            </script>" & vbCrLf & vbCrLf & "                        ")
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control15(ByVal __ctrl As HtmlControls.HtmlTableCellCollection)
        Dim labelCell As HtmlControls.HtmlTableCell = __BuildControl__control16()
        ' The label cell is added first, so it renders as the left column of the row and the input
        ' cell as the right column.
        __ctrl.Add(labelCell)
        Dim inputCell As HtmlControls.HtmlTableCell = __BuildControl__control17()
        __ctrl.Add(inputCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlhtmlPageNameTD() As HtmlControls.HtmlTableRow
        Dim row As New HtmlControls.HtmlTableRow()
        ' The row is kept in htmlPageNameTD under that ID. __RenderContent2 writes its ClientID
        ' into script that hides or shows the row through its display style.
        htmlPageNameTD = row
        row.TemplateControl = Me
        row.ID = "htmlPageNameTD"
        __BuildControl__control15(row.Cells)
        Return row
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As HtmlControls.HtmlTableCell
        Dim cell As New HtmlControls.HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "textright")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 100px")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            专题页模板" & vbCrLf & "                        "))
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtListHtmlTempletPage() As Tordevik.Control.TextBox
        Dim box As New Tordevik.Control.TextBox()
        txtListHtmlTempletPage = box
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtListHtmlTempletPage"
        box.Width = New WebControls.Unit(300.0, WebControls.UnitType.Pixel)
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtListHtmlTempletPageTip() As HtmlControls.HtmlGenericControl
        Dim tip As New HtmlControls.HtmlGenericControl("span")
        txtListHtmlTempletPageTip = tip
        tip.ID = "txtListHtmlTempletPageTip"
        CType(tip, IAttributeAccessor).SetAttribute("class", "msgNormal")
        Dim parser As IParserAccessor = tip
        ' The tip states that the special file is generated from this template. It uses class
        ' msgNormal, like the file-name tip.
        parser.AddParsedSubObject(New LiteralControl("专题文件将根据专题页模板生成" & vbCrLf & "                            "))
        Return tip
    End Function

    ''' <summary>
    ''' The script written by __Render__control22 fails this check when the trimmed value is empty.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As Tordevik.Control.Validator.CustomClientValidator
        Dim validator As New Tordevik.Control.Validator.CustomClientValidator()
        validator.ClientFunction = "validateListHtmlTempletPage"
        validator.ErrorMessage = "专题页模板不能为空。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control23(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.CustomClientValidator = __BuildControl__control24()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainertxtListHtmlTempletPage() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainertxtListHtmlTempletPage = container
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainertxtListHtmlTempletPage"
        container.ContainerId = "sumMenu"
        container.ControlToValidate = "txtListHtmlTempletPage"
        ' Nullable False makes the static template path required, in addition to the custom
        ' function's test for a non-empty trimmed value.
        container.Nullable = False
        __BuildControl__control23(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As HtmlControls.HtmlTableCell
        Dim cell As New HtmlControls.HtmlTableCell("td")
        Dim box As Tordevik.Control.TextBox = __BuildControltxtListHtmlTempletPage()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(box)
        Dim tip As HtmlControls.HtmlGenericControl = __BuildControltxtListHtmlTempletPageTip()
        parser.AddParsedSubObject(tip)
        Dim container As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainertxtListHtmlTempletPage()
        parser.AddParsedSubObject(container)
        ' This is the same pattern as __BuildControl__control17. Because of the delegate, only
        ' __Render__control22 renders the children, and it reads them as Controls(0) to (2) in the
        ' add order above.
        cell.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control22))
        Return cell
    End Function

    ''' <summary>
    ''' The image passes the plain server ID to selectTempleFile. The matching temple_ callback
    ''' written by __RenderContent2 sets this box's value to the chosen path through its ClientID.
    ''' </summary>
    Private Sub __Render__control22(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                            <img alt=""选择专题页模板"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectTempleFile('txtListHtmlTempletPage')"" />" & vbCrLf & "                            ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(2).RenderControl(__w)
        ' Resource slices lie end to end. 306910 + 374 = 307284, the offset used here, and 307284
        ' + 376 = 307660, the offset in __Render__control27. Changing one slice's length moves
        ' every later offset by the same amount.
        MyBase.WriteUTF8ResourceString(__w, 307284, 376, False)
        __w.Write(txtListHtmlTempletPage.ClientID)
        ' The output ends by closing the script element. The td tags around it come from the
        ' cell's own rendering, because the delegate replaces only the rendering of its children.
        __w.Write(""";" & vbCrLf & "                                    return $(""#"" + id).val().trim() != """";" & vbCrLf & "                                }" & vbCrLf & "                            </script>" & vbCrLf & vbCrLf & "                        ")
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control20(ByVal __ctrl As HtmlControls.HtmlTableCellCollection)
        Dim labelCell As HtmlControls.HtmlTableCell = __BuildControl__control21()
        __ctrl.Add(labelCell)
        ' The label cell goes in before the input cell, the same column order as the other two
        ' template rows.
        Dim inputCell As HtmlControls.HtmlTableCell = __BuildControl__control22()
        __ctrl.Add(inputCell)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControllistHtmlTempletTD() As HtmlControls.HtmlTableRow
        Dim row As New HtmlControls.HtmlTableRow()
        listHtmlTempletTD = row
        row.TemplateControl = Me
        row.ID = "listHtmlTempletTD"
        __BuildControl__control20(row.Cells)
        Return row
    End Function

    ''' <summary>
    ''' The label text is the same as on the static template row. The content script shows only one
    ''' of the two rows at a time.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As HtmlControls.HtmlTableCell
        Dim cell As New HtmlControls.HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "textright")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 100px")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            专题页模板" & vbCrLf & "                        "))
        Return cell
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtListDynamicTempletPage() As Tordevik.Control.TextBox
        Dim box As New Tordevik.Control.TextBox()
        txtListDynamicTempletPage = box
        box.ApplyStyleSheetSkin(Me)
        box.ID = "txtListDynamicTempletPage"
        box.Width = New WebControls.Unit(300.0, WebControls.UnitType.Pixel)
        Return box
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtListDynamicTempletPageTip() As HtmlControls.HtmlGenericControl
        Dim tip As New HtmlControls.HtmlGenericControl("span")
        txtListDynamicTempletPageTip = tip
        tip.ID = "txtListDynamicTempletPageTip"
        CType(tip, IAttributeAccessor).SetAttribute("class", "msgNormal")
        Dim parser As IParserAccessor = tip
        parser.AddParsedSubObject(New LiteralControl("专题文件将根据专题页模板生成" & vbCrLf & "                            "))
        Return tip
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As Tordevik.Control.Validator.CustomClientValidator
        Dim validator As New Tordevik.Control.Validator.CustomClientValidator()
        ' ClientFunction names a browser function that must exist in the page script under exactly
        ' this name, as with validateListHtmlTempletPage for the static template box.
        validator.ClientFunction = "validateListDynamicTempletPage"
        validator.ErrorMessage = "专题页模板不能为空。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control28(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.CustomClientValidator = __BuildControl__control29()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer2() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer2 = container
        container.ApplyStyleSheetSkin(Me)
        container.ID = "ValidatorContainer2"
        container.ContainerId = "sumMenu"
        container.ControlToValidate = "txtListDynamicTempletPage"
        ' The Description repeats the tip text that is shown beside the box.
        container.Description = "专题文件将根据专题页模板生成"
        container.Nullable = False
        __BuildControl__control28(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As HtmlControls.HtmlTableCell
        Dim cell As New HtmlControls.HtmlTableCell("td")
        Dim box As Tordevik.Control.TextBox = __BuildControltxtListDynamicTempletPage()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(box)
        Dim tip As HtmlControls.HtmlGenericControl = __BuildControltxtListDynamicTempletPageTip()
        parser.AddParsedSubObject(tip)
        Dim container As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer2()
        parser.AddParsedSubObject(container)
        cell.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control27))
        Return cell
    End Function

    Private Sub __Render__control27(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(0).RenderControl(__w)
        ' The image passes the plain server ID string, not the ClientID. The
        ' temple_txtListDynamicTempletPage function that __RenderContent2 writes is the part that
        ' uses $get with this box's ClientID.
        __w.Write(vbCrLf & "                            <img alt=""请选择"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectTempleFile('txtListDynamicTempletPage')"" />" & vbCrLf & "                            ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(2).RenderControl(__w)
        ' 307660 + 378 = 308038, the offset at which the first slice in __RenderContent2 starts,
        ' so this method's slice directly precedes it.
        MyBase.WriteUTF8ResourceString(__w, 307660, 378, False)
        __w.Write(txtListDynamicTempletPage.ClientID)
        ' The written test is the same as for the static template box: the value passes only when
        ' it is not empty after trimming.
        __w.Write(""";" & vbCrLf & "                                    return $(""#"" + id).val().trim() != """";" & vbCrLf & "                                }" & vbCrLf & "                            </script>" & vbCrLf & vbCrLf & "                        ")
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control25(ByVal __ctrl As HtmlControls.HtmlTableCellCollection)
        Dim labelCell As HtmlControls.HtmlTableCell = __BuildControl__control26()
        __ctrl.Add(labelCell)
        Dim inputCell As HtmlControls.HtmlTableCell = __BuildControl__control27()
        ' Label cell first and input cell second, matching the two static rows, so the columns
        ' line up when the content script swaps which row is shown.
        __ctrl.Add(inputCell)
    End Sub

    ''' <summary>
    ''' This row starts with display none because static publishing is the default. The content
    ''' script shows it and hides the two static rows when the dynamic branch is taken.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControldynamicTempletTD() As HtmlControls.HtmlTableRow
        Dim row As New HtmlControls.HtmlTableRow()
        dynamicTempletTD = row
        row.TemplateControl = Me
        row.ID = "dynamicTempletTD"
        CType(row, IAttributeAccessor).SetAttribute("style", "display: none")
        __BuildControl__control25(row.Cells)
        Return row
    End Function

    ''' <summary>
    ''' Viewing rights are "1" for open viewing, "2" for login required and "3" for chosen user
    ''' groups. changePurviewType runs on click, in the browser.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As WebControls.ListItem
        Dim item As New WebControls.ListItem()
        item.Text = "开放浏览"
        item.Value = "1"
        CType(item, IAttributeAccessor).SetAttribute("onclick", "changePurviewType(this)")
        ' Open viewing is the choice on first load. On a postback the posted value replaces it.
        item.Selected = True
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As WebControls.ListItem
        Dim item As New WebControls.ListItem()
        item.Text = "要求登录"
        item.Value = "2"
        CType(item, IAttributeAccessor).SetAttribute("onclick", "changePurviewType(this)")
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As WebControls.ListItem
        Dim item As New WebControls.ListItem()
        item.Text = "指定用户组"
        item.Value = "3"
        CType(item, IAttributeAccessor).SetAttribute("onclick", "changePurviewType(this)")
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control30(ByVal __ctrl As WebControls.ListItemCollection)
        Dim openItem As WebControls.ListItem = __BuildControl__control31()
        __ctrl.Add(openItem)
        Dim loginItem As WebControls.ListItem = __BuildControl__control32()
        __ctrl.Add(loginItem)
        Dim groupItem As WebControls.ListItem = __BuildControl__control33()
        ' Items are added in value order 1, 2 and 3, so each item's index is one less than its
        ' value; for example, "3" for chosen user groups is index 2.
        __ctrl.Add(groupItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldropPurviewType() As WebControls.RadioButtonList
        Dim list As New WebControls.RadioButtonList()
        dropPurviewType = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "dropPurviewType"
        list.RepeatLayout = WebControls.RepeatLayout.Flow
        list.RepeatDirection = WebControls.RepeatDirection.Horizontal
        __BuildControl__control30(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldropUserGroup() As WebControls.CheckBoxList
        ' No items are added here, so the list is empty unless page code fills it. Flow layout
        ' with Horizontal direction lays out any items side by side.
        Dim list As New WebControls.CheckBoxList()
        dropUserGroup = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "dropUserGroup"
        list.RepeatLayout = WebControls.RepeatLayout.Flow
        list.RepeatDirection = WebControls.RepeatDirection.Horizontal
        Return list
    End Function

    ''' <summary>
    ''' These values are the strings "True" and "False", not the "1"/"0" used by the other lists.
    ''' Allowing comments is the default.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As WebControls.ListItem
        Dim item As New WebControls.ListItem()
        item.Value = "True"
        item.Selected = True
        item.Text = "允许评论"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As WebControls.ListItem
        Dim item As New WebControls.ListItem()
        item.Value = "False"
        item.Text = "不允许评论"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control34(ByVal __ctrl As WebControls.ListItemCollection)
        ' In this list, allow ("True") is index 0 and deny ("False") is index 1.
        Dim allowItem As WebControls.ListItem = __BuildControl__control35()
        __ctrl.Add(allowItem)
        Dim denyItem As WebControls.ListItem = __BuildControl__control36()
        __ctrl.Add(denyItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonListAllowComment() As WebControls.RadioButtonList
        Dim list As New WebControls.RadioButtonList()
        RadioButtonListAllowComment = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "RadioButtonListAllowComment"
        list.RepeatDirection = WebControls.RepeatDirection.Horizontal
        list.RepeatLayout = WebControls.RepeatLayout.Flow
        __BuildControl__control34(list.Items)
        Return list
    End Function

    ''' <summary>
    ''' "False" means publish directly and is the default. "True" means comments wait for audit. The
    ''' item order is the reverse of the comment list above.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As WebControls.ListItem
        Dim item As New WebControls.ListItem()
        item.Value = "False"
        item.Selected = True
        item.Text = "直接发表"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As WebControls.ListItem
        Dim item As New WebControls.ListItem()
        item.Value = "True"
        item.Text = "审核后发表"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control37(ByVal __ctrl As WebControls.ListItemCollection)
        ' Here "False" is index 0, while in RadioButtonListAllowComment "True" is index 0. Reading
        ' SelectedIndex gives opposite meanings for the two lists, but SelectedValue does not.
        Dim directItem As WebControls.ListItem = __BuildControl__control38()
        __ctrl.Add(directItem)
        Dim auditItem As WebControls.ListItem = __BuildControl__control39()
        __ctrl.Add(auditItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonListCommentRequireAudit() As WebControls.RadioButtonList
        Dim list As New WebControls.RadioButtonList()
        RadioButtonListCommentRequireAudit = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "RadioButtonListCommentRequireAudit"
        list.RepeatDirection = WebControls.RepeatDirection.Horizontal
        list.RepeatLayout = WebControls.RepeatLayout.Flow
        __BuildControl__control37(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListVoteGroup() As WebControls.DropDownList
        ' No items are added here, so the drop-down is empty unless page code fills it.
        Dim list As New WebControls.DropDownList()
        DropDownListVoteGroup = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "DropDownListVoteGroup"
        Return list
    End Function

    ''' <summary>
    ''' EnableClientValidate True runs the browser checks before the form posts.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Tordevik.Control.Button
        Dim button As New Tordevik.Control.Button()
        btnSave = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnSave"
        button.EnableClientValidate = True
        button.Text = "提 交"
        ' Removing before adding leaves exactly one subscription to btnSave_Click1, even if this
        ' runs twice on the same button.
        RemoveHandler button.Click, AddressOf MyBase.btnSave_Click1
        ' btnSave_Click1 is a base-class method. ASP.NET raises Click on the postback that this
        ' button causes, during postback event handling after Load.
        AddHandler button.Click, AddressOf MyBase.btnSave_Click1
        Return button
    End Function

    ''' <summary>
    ''' Client validation is off, so Return posts back even when the form is incomplete.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnReturn() As Tordevik.Control.Button
        Dim button As New Tordevik.Control.Button()
        btnReturn = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnReturn"
        button.EnableClientValidate = False
        button.Text = "返 回"
        RemoveHandler button.Click, AddressOf MyBase.btnReturn_Click
        ' This is the same remove-then-add pairing as on btnSave, here for btnReturn_Click, so the
        ' handler is attached exactly once.
        AddHandler button.Click, AddressOf MyBase.btnReturn_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlsumMenu() As Tordevik.Control.Validator.ValidatorSummary
        ' All six validator containers give "sumMenu" as their ContainerId, and this is the only
        ' control with that ID. It is added last, at index 30, so it renders after the submit
        ' area.
        Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
        sumMenu = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "sumMenu"
        Return summary
    End Function

    ''' <summary>
    ''' The order of these adds fixes the Controls indices 0 to 30 that __RenderContent2 reads. For
    ''' example, txtSpecialCode is 3, radioIsDynamic is 19, the three template rows are 20 to 22,
    ''' btnSave is 28 and sumMenu is 30. Inserting or moving a control shifts every later index.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        ' Each builder both stores its control in a field and returns it. The AddParsedSubObject
        ' call that follows is what puts the control into the content container and fixes its
        ' index.
        Dim specialNameBox As Tordevik.Control.TextBox = __BuildControltxtSpecialName()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(specialNameBox)
        Dim specialNameTip As HtmlControls.HtmlGenericControl = __BuildControltxtSpecialNameTip()
        parser.AddParsedSubObject(specialNameTip)
        Dim specialNameValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(specialNameValidator)
        ' The special code group occupies indices 3 to 5: box, tip and container. __RenderContent2
        ' renders the box, then the random-code button, then the tip and the container.
        Dim specialCodeBox As Tordevik.Control.TextBox = __BuildControltxtSpecialCode()
        parser.AddParsedSubObject(specialCodeBox)
        Dim specialCodeTip As HtmlControls.HtmlGenericControl = __BuildControltxtSpecialCodeTip()
        parser.AddParsedSubObject(specialCodeTip)
        Dim specialCodeValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer10()
        parser.AddParsedSubObject(specialCodeValidator)
        Dim parentNameLabel As WebControls.Label = __BuildControlparentName()
        parser.AddParsedSubObject(parentNameLabel)
        Dim showOrderBox As Tordevik.Control.TextBox = __BuildControltxtShowOrder()
        parser.AddParsedSubObject(showOrderBox)
        Dim showOrderTip As HtmlControls.HtmlGenericControl = __BuildControltxtShowOrderTip()
        parser.AddParsedSubObject(showOrderTip)
        Dim showOrderValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer4()
        parser.AddParsedSubObject(showOrderValidator)
        Dim isEnableList As WebControls.RadioButtonList = __BuildControlradioIsEnable()
        parser.AddParsedSubObject(isEnableList)
        Dim isEnableTip As HtmlControls.HtmlGenericControl = __BuildControlradioIsEnableTip()
        parser.AddParsedSubObject(isEnableTip)
        Dim allowContentCheck As WebControls.CheckBox = __BuildControlcheckAllowContent()
        parser.AddParsedSubObject(allowContentCheck)
        Dim naviPictureBox As WebControls.TextBox = __BuildControltxtNaviPicture()
        parser.AddParsedSubObject(naviPictureBox)
        Dim naviPositionBox As WebControls.TextBox = __BuildControltxtNaviPosition()
        parser.AddParsedSubObject(naviPositionBox)
        Dim naviPositionHidden As WebControls.HiddenField = __BuildControlhiddenNaivPosition()
        parser.AddParsedSubObject(naviPositionHidden)
        Dim introductionBox As WebControls.TextBox = __BuildControltxtIntroduction()
        parser.AddParsedSubObject(introductionBox)
        Dim metaKeywordsBox As Tordevik.Control.TextBox = __BuildControltxtMetaKeywords()
        parser.AddParsedSubObject(metaKeywordsBox)
        Dim metaDescriptionBox As Tordevik.Control.TextBox = __BuildControltxtMetaDescription()
        parser.AddParsedSubObject(metaDescriptionBox)
        Dim isDynamicList As WebControls.RadioButtonList = __BuildControlradioIsDynamic()
        parser.AddParsedSubObject(isDynamicList)
        ' The three rows go in at indices 20, 21 and 22 in a row, and __RenderContent2 renders
        ' them one after another with only whitespace between them.
        Dim htmlPageNameRow As HtmlControls.HtmlTableRow = __BuildControlhtmlPageNameTD()
        parser.AddParsedSubObject(htmlPageNameRow)
        Dim listHtmlTempletRow As HtmlControls.HtmlTableRow = __BuildControllistHtmlTempletTD()
        parser.AddParsedSubObject(listHtmlTempletRow)
        Dim dynamicTempletRow As HtmlControls.HtmlTableRow = __BuildControldynamicTempletTD()
        parser.AddParsedSubObject(dynamicTempletRow)
        Dim purviewTypeList As WebControls.RadioButtonList = __BuildControldropPurviewType()
        parser.AddParsedSubObject(purviewTypeList)
        Dim userGroupList As WebControls.CheckBoxList = __BuildControldropUserGroup()
        parser.AddParsedSubObject(userGroupList)
        Dim allowCommentList As WebControls.RadioButtonList = __BuildControlRadioButtonListAllowComment()
        parser.AddParsedSubObject(allowCommentList)
        Dim commentAuditList As WebControls.RadioButtonList = __BuildControlRadioButtonListCommentRequireAudit()
        parser.AddParsedSubObject(commentAuditList)
        Dim voteGroupList As WebControls.DropDownList = __BuildControlDropDownListVoteGroup()
        parser.AddParsedSubObject(voteGroupList)
        ' The two buttons take indices 28 and 29 and render inside the submitWrap div, Save first.
        Dim saveButton As Tordevik.Control.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        Dim returnButton As Tordevik.Control.Button = __BuildControlbtnReturn()
        parser.AddParsedSubObject(returnButton)
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumMenu()
        parser.AddParsedSubObject(summary)
        ' The delegate replaces normal child rendering for the content container, so
        ' __RenderContent2 alone decides where each of the 31 children appears in the output.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent2))
    End Sub

    ''' <summary>
    ''' Writes static markup and script around the 31 child controls. ClientIDs are written into
    ''' script string literals so document.getElementById and $get find the rendered elements.
    ''' </summary>
    Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        ' The fourth argument tells the writer whether the slice is ASCII-only, and each call's
        ' value must agree with the bytes the slice covers. This first slice starts at 308038,
        ' where __Render__control27's slice ended.
        MyBase.WriteUTF8ResourceString(__w, 308038, 646, True)
        __w.Write(txtSpecialName.ClientID)
        ' After the first ClientID, the written text closes that lookup, reads .value and starts a
        ' // line comment, so the second txtSpecialName ClientID written next sits inside that
        ' comment.
        __w.Write(""").value; //$(""#")
        __w.Write(txtSpecialName.ClientID)
        ' naivPosition takes the hidden field's value and txtNaviPosition the textarea's value,
        ' each found by ClientID, so both hold what the elements contain when that script line
        ' runs.
        __w.Write(""");" & vbCrLf & "            var naivPosition = document.getElementById(""")
        __w.Write(hiddenNaivPosition.ClientID)
        __w.Write(""").value;" & vbCrLf & "            var txtNaviPosition = document.getElementById(""")
        __w.Write(txtNaviPosition.ClientID)
        __w.Write(""").value;" & vbCrLf & "            document.getElementById(""")
        __w.Write(txtNaviPosition.ClientID)
        ' The same rule holds for every offset and length pair below: each addresses a slice of
        ' the shared resource and must match it.
        MyBase.WriteUTF8ResourceString(__w, 308684, 308, True)
        ' txtNaviPicture's ClientID sits between two resource slices, so the script text around it
        ' comes entirely from the resource.
        __w.Write(txtNaviPicture.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 308992, 774, False)
        __w.Write(txtListHtmlTempletPage.ClientID)
        ' The function name is temple_ followed by the same server ID that the image in
        ' __Render__control27 passes to selectTempleFile. Renaming that box's ID means changing
        ' both strings and this name.
        __w.Write(""").value = path;" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function temple_txtListDynamicTempletPage(path) {" & vbCrLf & "            $get(""")
        __w.Write(txtListDynamicTempletPage.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 309766, 777, False)
        ' From here on, resource slices alternate with child renders in index order 0 to 30. Each
        ' index must match the add order in __BuildControlContent2, or a control appears in
        ' another control's place.
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(2).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 310543, 286, False)
        parameterContainer.Controls(3).RenderControl(__w)
        ' The button is plain markup, not a server control, and has only an onclick, so it runs
        ' GetRandomCode in the browser without a postback. That function is written at the end of
        ' this method.
        __w.Write(vbCrLf & "                            <input type=""button"" value=""随机编号"" onclick=""GetRandomCode()"" />" & vbCrLf & "                            ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(5).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 310829, 342, True)
        __w.Write(txtSpecialCode.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 311171, 766, False)
        parameterContainer.Controls(6).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 311937, 286, False)
        ' The show-order group, at indices 7 to 9, renders its box, tip and container with only
        ' whitespace between them.
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(8).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(9).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 312223, 286, False)
        parameterContainer.Controls(10).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(11).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 312509, 280, False)
        ' Indices 12 to 18 each sit between their own resource slices, except 14 and 15, the
        ' navigation position textarea and its hidden field, which render side by side.
        parameterContainer.Controls(12).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 312789, 286, False)
        parameterContainer.Controls(13).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 313075, 512, False)
        parameterContainer.Controls(14).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(15).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 313587, 286, False)
        parameterContainer.Controls(16).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 313873, 317, False)
        parameterContainer.Controls(17).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 314190, 284, False)
        parameterContainer.Controls(18).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 314474, 520, False)
        parameterContainer.Controls(19).RenderControl(__w)
        ' checkisdynamic receives the rendered ID of radioIsDynamic, not its server ID.
        __w.Write(vbCrLf & vbCrLf & "                            <script type=""text/javascript"">" & vbCrLf & vbCrLf & "                                function checkisdynamic() {" & vbCrLf & vbCrLf & "                                    var radioIsDynamicId = """)
        __w.Write(radioIsDynamic.ClientID)
        ' The slice that follows the ClientID continues the checkisdynamic script and runs up to
        ' the three template rows at indices 20 to 22.
        MyBase.WriteUTF8ResourceString(__w, 314994, 333, True)
        parameterContainer.Controls(20).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(21).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(22).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 315327, 476, False)
        parameterContainer.Controls(23).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 315803, 925, False)
        parameterContainer.Controls(24).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 316728, 782, False)
        parameterContainer.Controls(25).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 317510, 292, False)
        parameterContainer.Controls(26).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 317802, 289, False)
        parameterContainer.Controls(27).RenderControl(__w)
        ' This literal closes the last table cell, the row, the table and three div elements
        ' before it opens the submit area.
        __w.Write(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    <div class=""submitWrap"">" & vbCrLf & "        ")
        parameterContainer.Controls(28).RenderControl(__w)
        __w.Write(vbCrLf & "        ")
        parameterContainer.Controls(29).RenderControl(__w)
        __w.Write(vbCrLf & "    </div>" & vbCrLf & "    ")
        ' sumMenu renders after the submit area has closed, outside it.
        parameterContainer.Controls(30).RenderControl(__w)
        ' In the dynamic branch the file-name row and the static template row are hidden and the
        ' dynamic template row is shown. The else branch reverses all three.
        MyBase.WriteUTF8ResourceString(__w, 318091, 457, False)
        __w.Write(htmlPageNameTD.ClientID)
        __w.Write(""").style.display = ""none"";" & vbCrLf & "                $get(""")
        __w.Write(listHtmlTempletTD.ClientID)
        __w.Write(""").style.display = ""none"";" & vbCrLf & "                $get(""")
        __w.Write(dynamicTempletTD.ClientID)
        ' Setting display to an empty string removes the inline value, so the row falls back to
        ' its stylesheet rule. For dynamicTempletTD this undoes the display none that was set when
        ' the row was built.
        __w.Write(""").style.display = """";" & vbCrLf & vbCrLf & "            }" & vbCrLf & "            else {" & vbCrLf & vbCrLf & "                $get(""")
        __w.Write(htmlPageNameTD.ClientID)
        __w.Write(""").style.display = """";" & vbCrLf & "                $get(""")
        __w.Write(listHtmlTempletTD.ClientID)
        __w.Write(""").style.display = """";" & vbCrLf & "                $get(""")
        __w.Write(dynamicTempletTD.ClientID)
        ' GetRandomCode writes its number into txtSpecialCode through that box's ClientID.
        MyBase.WriteUTF8ResourceString(__w, 318548, 799, True)
        __w.Write(txtSpecialCode.ClientID)
        ' This writes the end of GetRandomCode and closes the script element. It is the last
        ' output of the content container.
        __w.Write(""").value = number;" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
    End Sub

    ''' <summary>
    ''' FrameworkInitialize calls this with Me, so __ctrl and Me are the same page object.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_special_special_add_aspx)
        ' Relative to admin/Special, "../form.master" is ~/admin/form.master, the same file listed
        ' as a dependency in the constructor.
        __ctrl.MasterPageFile = "../form.master"
        ' The title is the fixed text for an untitled page.
        __ctrl.Title = "无标题页"
        ' Culture is set before the content templates are registered, so controls are built under
        ' it.
        Me.InitializeCulture()
        ' "navigator" and "content" must match ContentPlaceHolder IDs in the master page. A
        ' content name with no matching placeholder fails at runtime.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        ' Registering a template only records the builder method. The master page instantiates
        ' each template into its placeholder later, and only then do the __BuildControlContent
        ' methods run.
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        ' The page itself receives only two line-break literals. Every visible element comes
        ' through the two content templates, as ASP.NET requires of a page that has a master page.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    ''' <summary>
    ''' The order matters: base setup first, then the resource pointer, then the control tree, then
    ''' the file dependencies.
    ''' </summary>
    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Points the page at the resource read once in the constructor. Every
        ' WriteUTF8ResourceString offset counts from it, so this must be set before anything
        ' renders.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        ' The dependency object built once in the constructor is registered again on every
        ' request.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    ''' <summary>
    ''' A fixed value that identifies this page type. ASP.NET uses it when checking posted view
    ''' state, so changing it makes view state from earlier renders fail to load.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1112314470
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        ' This delegates to the base page, which runs the page life cycle on the given context.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
