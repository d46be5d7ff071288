' Builds and renders the admin form for editing a content topic, on top of the updatespecial base
' page and inside the form.master layout. FrameworkInitialize points the base at a shared string
' resource and calls __BuildControlTree, which registers two content templates. The content
' builder creates every form control, stores each in a field, and attaches __RenderContent2. That
' render method interleaves byte ranges of the resource, literal markup, control ClientIDs and the
' children by index. The client script written along the way switches rows, tabs and validation by
' topic type, output mode and viewing rule, and the two buttons hand their clicks to the base
' class's btnSave_Click and Button1_Click.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
''' <summary>
''' IRequiresSessionState makes ASP.NET load read-write session state before the page runs, and
''' IHttpHandler is the interface through which ProcessRequest receives each request. The form
''' controls are all created and laid out in this class, while the click handlers and the fields
''' that hold the controls come from the updatespecial base.
''' </summary>
Public Class admin_special_updatespecial_aspx
    Inherits Tordevik.Web.Manage.Special.updatespecial
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared across every instance in the application domain. The constructor tests it so that
    ''' ReadStringResource and GetWrappedFileDependencies run on the first construction and are
    ''' skipped afterwards.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds the object returned by ReadStringResource. FrameworkInitialize hands it to
    ''' SetStringResourcePointer on each request, and every WriteUTF8ResourceString call in the
    ''' render methods reads a byte range out of it.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' The wrapped form of the four dependency paths built in the constructor, added to each page
    ''' instance by AddWrappedFileDependencies in FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        ' Setting the app-relative path first gives the page its location, ~/admin/Special/.
        ' Relative paths used later are read from there: the master page path ../form.master
        ' becomes ~/admin/form.master, which is the same file listed as dependencies(1).
        MyBase.AppRelativeVirtualPath = "~/admin/Special/updatespecial.aspx"
        ' The resource and the dependency list are read on the first construction and held in
        ' shared fields, so every later instance reuses them.
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' VB arrays are declared by upper bound, so dependencies(3) holds four paths, indices
            ' 0 to 3. A change to any of these files, including both master pages and the footer
            ' control, invalidates this compiled page.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Special/updatespecial.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' The string array becomes the object the base keeps. Each instance passes this single
            ' result to AddWrappedFileDependencies, so the list is built once and reused.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            ' Raised only after both shared fields above hold their values, so the test at the top
            ' of the constructor skips the block only once both are filled.
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            ' CType throws InvalidCastException when the request's profile is some other profile
            ' class, so this property works only while the default profile type is in use.
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As System.Web.HttpApplication
        Get
            ' Gives page code typed access to the HttpApplication object handling the current
            ' request, read from the request context each time.
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlshowSpecialName() As HtmlGenericControl
        ' The span starts empty. Whatever page code puts into showSpecialName after the tree is
        ' built appears at the end of the breadcrumb. The field is assigned right after
        ' construction so that the control is reachable by name before it is returned.
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        showSpecialName = ctrl
        ' TemplateControl records this page as the template that contains the control, the same
        ' assignment most builders below make.
        ctrl.TemplateControl = Me
        ctrl.ID = "showSpecialName"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        ' Children are appended in call order, so the navigator area renders the breadcrumb text,
        ' then the name span, then a line break. This template sets no render delegate, so the
        ' collection order is also the output order.
        Dim parser As IParserAccessor = __ctrl
        ' The link is relative to the request URL, so from /admin/Special/updatespecial.aspx it
        ' leads to speciallist.aspx in the same folder. The &gt; entities render as > separators
        ' between the crumbs.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt; <a href=""speciallist.aspx"">" & vbCrLf & "        专题管理</a> &gt; 修改内容专题 &gt; "))
        ' The span after the breadcrumb is a server control, so the topic name can be set into it
        ' from code.
        Dim nameSpan As HtmlGenericControl = __BuildControlshowSpecialName()
        parser.AddParsedSubObject(nameSpan)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsetModule() As HtmlAnchor
        Dim ctrl As HtmlAnchor = New HtmlAnchor()
        setModule = ctrl
        ctrl.TemplateControl = Me
        ' #second ties this tab link to the element with id second. The first tab is a fixed
        ' #first anchor written in __RenderContent2, and setRule and setComment use #third and
        ' #fourth, so renaming a fragment means renaming the matching target id as well.
        ctrl.HRef = "#second"
        ctrl.ID = "setModule"
        Dim parser As IParserAccessor = ctrl
        ' The caption is a literal child of the anchor, and HtmlAnchor renders its children
        ' between the opening and closing a tags.
        parser.AddParsedSubObject(New LiteralControl("模板设置"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsetRule() As HtmlAnchor
        Dim ctrl As HtmlAnchor = New HtmlAnchor()
        setRule = ctrl
        ctrl.TemplateControl = Me
        ctrl.HRef = "#third"
        ctrl.ID = "setRule"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("权限设置"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsetComment() As HtmlAnchor
        Dim ctrl As HtmlAnchor = New HtmlAnchor()
        setComment = ctrl
        ctrl.TemplateControl = Me
        ctrl.HRef = "#fourth"
        ctrl.ID = "setComment"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("评论选项"))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ListItem
        Dim item As ListItem = New ListItem()
        ' Value 0 is a common topic and 1 a link topic; the type script branches on these values.
        ' Neither item is preselected here.
        item.Value = "0"
        item.Text = "普通专题"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "1"
        item.Text = "链接专题"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
        ' Items are added in display order, so the common topic is the first radio at index 0 and
        ' the link topic the second at index 1.
        Dim firstItem As ListItem = __BuildControl__control3()
        __ctrl.Add(firstItem)
        Dim secondItem As ListItem = __BuildControl__control4()
        __ctrl.Add(secondItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldplSpecialType() As RadioButtonList
        Dim ctrl As RadioButtonList = New RadioButtonList()
        dplSpecialType = ctrl
        ctrl.TemplateControl = Me
        ' ApplyStyleSheetSkin applies the page's stylesheet theme skin for this control type now,
        ' before the property sets below. Those later sets therefore override any values the skin
        ' gives the same properties. Every skinned builder in this class follows this order.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dplSpecialType"
        ctrl.RepeatLayout = RepeatLayout.Flow
        ' Flow layout with two columns keeps both type choices on one line.
        ctrl.RepeatColumns = 2
        ' The items are filled after the layout properties, so the list is complete when
        ' __BuildControlContent2 receives it.
        __BuildControl__control2(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSpecialCode() As Label
        ' A Label renders as a span, not an input, so its text is not a posted form field. It
        ' appears as Controls(4), directly after the type list script, and the last script in
        ' __RenderContent2 looks it up by its ClientID.
        Dim ctrl As Label = New Label()
        txtSpecialCode = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtSpecialCode"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhiddenSpecialId() As HiddenField
        Dim ctrl As HiddenField = New HiddenField()
        ' A HiddenField renders as an input of type hidden, so any value page code sets travels to
        ' the browser and back on postback without being shown.
        hiddenSpecialId = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hiddenSpecialId"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSpecialName() As Tordevik.Control.TextBox
        Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        txtSpecialName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtSpecialName"
        ' The width is set after the skin call, so this box is 300 pixels wide whatever width a
        ' skin supplies.
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSpecialNameTip() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        ' An empty span kept in a field and rendered as Controls(7) next to the name box. Its ID
        ' is the box ID with Tip appended, the same pairing used for the show order, link address,
        ' file name and template boxes.
        txtSpecialNameTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtSpecialNameTip"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = New Tordevik.Control.Validator.InputStringClientValidator()
        ' ErrorMessage is the text this check reports when it fails; here it says the topic name
        ' must not be empty.
        validator.ErrorMessage = "专题名称不能为空。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control5(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        ' Each small builder of this kind adds exactly one validator to the collection it
        ' receives, so every ValidatorContainer in this class runs a single check.
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control6()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer1"
        ' ContainerId names the ValidatorSummary built in __BuildControlsumMenu. ControlToValidate
        ' takes the server ID, not the ClientID.
        ctrl.ContainerId = "sumMenu"
        ' Nullable is False on all six containers built in this class.
        ctrl.Nullable = False
        ctrl.ControlToValidate = "txtSpecialName"
        __BuildControl__control5(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtShowOrder() As Tordevik.Control.TextBox
        Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        txtShowOrder = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtShowOrder"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtShowOrderTip() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        txtShowOrderTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtShowOrderTip"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = New Tordevik.Control.Validator.InputNumberClientValidator()
        ' The message says the weight must be a number. The Description on the container below
        ' adds that a larger weight sorts earlier.
        validator.ErrorMessage = "权重应为数字。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputNumberClientValidator = __BuildControl__control8()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer4() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer4 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer4"
        ctrl.ContainerId = "sumMenu"
        ctrl.Nullable = False
        ' This container and the file name container are the only two here that carry a
        ' Description.
        ctrl.Description = "权重越大排列越靠前，只能输入数字"
        ctrl.ControlToValidate = "txtShowOrder"
        __BuildControl__control7(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "启用"
        item.Value = "1"
        ' Selected makes Enabled, value 1, the initial choice. The values run 1 then 0 in this
        ' list, the reverse of the topic type list, so index 0 carries value 1 and SelectedIndex
        ' and SelectedValue cannot be used in place of each other.
        item.Selected = True
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "不启用"
        item.Value = "0"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control10()
        __ctrl.Add(firstItem)
        Dim secondItem As ListItem = __BuildControl__control11()
        __ctrl.Add(secondItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlradioIsEnable() As RadioButtonList
        Dim ctrl As RadioButtonList = New RadioButtonList()
        radioIsEnable = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "radioIsEnable"
        ' Two columns in flow layout put both choices on one line, as in the type list.
        ctrl.RepeatColumns = 2
        ctrl.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control9(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlcheckAllowContent() As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        checkAllowContent = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "checkAllowContent"
        ctrl.Text = "允许添加内容"
        ' Checked starts True, so the form allows content unless page code clears the box before
        ' rendering.
        ctrl.Checked = True
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtNaviPicture() As TextBox
        ' A plain WebControls TextBox, not the Tordevik one used for validated fields, and no
        ' validator targets it. __RenderContent2 writes its ClientID into script between two
        ' resource ranges and renders it as Controls(14), followed by an image that calls
        ' selectImageFile().
        Dim ctrl As TextBox = New TextBox()
        txtNaviPicture = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtNaviPicture"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        ' IAttributeAccessor.SetAttribute writes raw HTML attributes, so class and style go out
        ' exactly as given. This matches the textright label cells written as literal markup
        ' elsewhere in the form.
        CType(cell, IAttributeAccessor).SetAttribute("class", "textright")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 100px")
        Dim parser As IParserAccessor = cell
        ' The label cell holds only text, here the words for link address, padded by the same
        ' whitespace as the literal markup.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            链接地址" & vbCrLf & "                        "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtUrlAddress() As Tordevik.Control.TextBox
        Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        txtUrlAddress = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtUrlAddress"
        ' 300 pixels, the same width as the name box and the picture box.
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtUrlAddressTip() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        txtUrlAddressTip = ctrl
        ctrl.ID = "txtUrlAddressTip"
        ' msgNormal is set as a literal class attribute. The text inside describes the address a
        ' link topic points to.
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "msgNormal")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("链接专题所要链接的地址 "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = New Tordevik.Control.Validator.InputStringClientValidator()
        ' The message says the link address must not be empty.
        validator.ErrorMessage = "链接地址不能为空。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control15(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control16()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer10() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer10 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer10"
        ctrl.ContainerId = "sumMenu"
        ctrl.ControlToValidate = "txtUrlAddress"
        ctrl.Nullable = False
        __BuildControl__control15(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        Dim parser As IParserAccessor = cell
        ' No render delegate is set on this cell, so its children render in the order added:
        ' whitespace, box, whitespace, tip, whitespace, validator, whitespace. The file name and
        ' template cells below use delegates instead, because script has to be written between and
        ' after their children.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Dim urlBox As Tordevik.Control.TextBox = __BuildControltxtUrlAddress()
        parser.AddParsedSubObject(urlBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Dim urlTip As HtmlGenericControl = __BuildControltxtUrlAddressTip()
        parser.AddParsedSubObject(urlTip)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Dim urlValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer10()
        parser.AddParsedSubObject(urlValidator)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control12(ByVal __ctrl As HtmlTableCellCollection)
        ' Label cell first and input cell second, giving the two-column layout that the literal
        ' rows of the form also use.
        Dim labelCell As HtmlTableCell = __BuildControl__control13()
        __ctrl.Add(labelCell)
        Dim inputCell As HtmlTableCell = __BuildControl__control14()
        __ctrl.Add(inputCell)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlurlAddressTd() As HtmlTableRow
        Dim row As HtmlTableRow = New HtmlTableRow()
        urlAddressTd = row
        row.TemplateControl = Me
        row.ID = "urlAddressTd"
        ' Hidden at first; the type script shows this row only for link topics.
        CType(row, IAttributeAccessor).SetAttribute("style", "display: none")
        __BuildControl__control12(row.Cells)
        Return row
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtNaviPosition() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtNaviPosition = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' A MultiLine box renders as a textarea. The percentage width makes it follow its cell,
        ' and 60 pixels gives it a few lines of height.
        ctrl.Width = New Unit(100.0, UnitType.Percentage)
        ctrl.Height = New Unit(60.0, UnitType.Pixel)
        ctrl.ID = "txtNaviPosition"
        ctrl.TextMode = TextBoxMode.MultiLine
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtIntroduction() As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtIntroduction = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtIntroduction"
        ' CKEditor by default replaces textareas carrying the class ckeditor. MultiLine is needed
        ' so this box renders as a textarea it can take over.
        ctrl.CssClass = "ckeditor"
        ctrl.Width = New Unit(100.0, UnitType.Percentage)
        ctrl.Height = New Unit(300.0, UnitType.Pixel)
        ctrl.TextMode = TextBoxMode.MultiLine
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtMetaKeywords() As Tordevik.Control.TextBox
        Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        txtMetaKeywords = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtMetaKeywords"
        ' Full cell width on a single line, unlike the multi-line description box that follows it.
        ctrl.Width = New Unit(100.0, UnitType.Percentage)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtMetaDescription() As Tordevik.Control.TextBox
        Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        txtMetaDescription = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtMetaDescription"
        ctrl.Height = New Unit(60.0, UnitType.Pixel)
        ctrl.Width = New Unit(100.0, UnitType.Percentage)
        ' MultiLine with a 60 pixel height makes this a textarea like the navigation box, with
        ' MaxLength set to 500 as well.
        ctrl.TextMode = TextBoxMode.MultiLine
        ctrl.MaxLength = 500
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "动态浏览"
        ' Dynamic viewing is listed first although static output is the preselected item.
        item.Value = "1"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "生成静态文件"
        item.Value = "0"
        ' Static files, value 0, is the default. It must agree with the initial visibility of the
        ' three template and file name rows.
        item.Selected = True
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control18()
        __ctrl.Add(firstItem)
        Dim secondItem As ListItem = __BuildControl__control19()
        __ctrl.Add(secondItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlradioIsDynamic() As RadioButtonList
        Dim ctrl As RadioButtonList = New RadioButtonList()
        radioIsDynamic = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "radioIsDynamic"
        ctrl.RepeatLayout = RepeatLayout.Flow
        ' Horizontal flow puts the two output modes side by side without a surrounding table.
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        __BuildControl__control17(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "textright")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 100px")
        Dim parser As IParserAccessor = cell
        ' The label text names the topic file name field.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            专题文件名" & vbCrLf & "                        "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSpecialHtmlPageName() As Tordevik.Control.TextBox
        Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        txtSpecialHtmlPageName = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtSpecialHtmlPageName"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSpecialHtmlPageNameTip() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        txtSpecialHtmlPageNameTip = ctrl
        ctrl.ID = "txtSpecialHtmlPageNameTip"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "msgNormal")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("专题文件名 "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As Tordevik.Control.Validator.CustomClientValidator
        Dim validator As Tordevik.Control.Validator.CustomClientValidator = New Tordevik.Control.Validator.CustomClientValidator()
        ' ClientFunction must name a JavaScript function present on the page. The script rendered
        ' with this cell returns checkFileName on the box value, so an empty name or one with
        ' disallowed characters blocks the submit.
        validator.ClientFunction = "validateSpecialHtmlPageName"
        ' The message says the file name must not be empty or contain disallowed characters. Which
        ' characters count as disallowed is decided by checkFileName.
        validator.ErrorMessage = "文件名不能为空，或者包含有不允许的字符。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control23(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.CustomClientValidator = __BuildControl__control24()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainertxtSpecialHtmlPageName() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainertxtSpecialHtmlPageName = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainertxtSpecialHtmlPageName"
        ctrl.ContainerId = "sumMenu"
        ' The Description names the field as the static file name of the topic page.
        ctrl.Description = "专题页静态文件名"
        ctrl.ControlToValidate = "txtSpecialHtmlPageName"
        ctrl.Nullable = False
        __BuildControl__control23(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        Dim pageNameBox As Tordevik.Control.TextBox = __BuildControltxtSpecialHtmlPageName()
        Dim parser As IParserAccessor = cell
        ' Box, tip and validator become Controls(0) to (2) of this cell. __Render__control22
        ' renders them by those indices, so the add order here and the index order there must
        ' match.
        parser.AddParsedSubObject(pageNameBox)
        Dim pageNameTip As HtmlGenericControl = __BuildControltxtSpecialHtmlPageNameTip()
        parser.AddParsedSubObject(pageNameTip)
        Dim pageNameValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainertxtSpecialHtmlPageName()
        parser.AddParsedSubObject(pageNameValidator)
        ' The cell renders its three children only through __Render__control22, in index order.
        cell.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control22))
        Return cell
    End Function

    ''' <summary>
    ''' Controls(0), (1) and (2) are the file name box, its tip span and its validator, in the order
    ''' __BuildControl__control22 added them. The resource range and the literal after the ClientID
    ''' form one client-side check. The literal closes a quoted string with "; and then reads the
    ''' variable id, so the resource text must open that string. The check returns checkFileName
    ''' applied to the box's current value.
    ''' </summary>
    Private Sub __Render__control22(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(2).RenderControl(__w)
        ' 319347 + 374 = 319721, the offset where the static template cell's range starts.
        MyBase.WriteUTF8ResourceString(__w, 319347, 374, False)
        __w.Write(txtSpecialHtmlPageName.ClientID)
        ' The closing script tag is written here and no opening one appears in this method's
        ' literals, so the resource range before the ClientID has to contain it.
        __w.Write(""";" & vbCrLf & "                                    return checkFileName($(""#"" + id).val());" & vbCrLf & "                                }" & vbCrLf & "                            </script>" & vbCrLf & vbCrLf & "                        ")
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control20(ByVal __ctrl As HtmlTableCellCollection)
        ' Label cell at index 0 and input cell at index 1 of the row, the same shape as the other
        ' toggled rows.
        Dim labelCell As HtmlTableCell = __BuildControl__control21()
        __ctrl.Add(labelCell)
        Dim inputCell As HtmlTableCell = __BuildControl__control22()
        __ctrl.Add(inputCell)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhtmlPageNameTD() As HtmlTableRow
        Dim row As HtmlTableRow = New HtmlTableRow()
        htmlPageNameTD = row
        row.TemplateControl = Me
        row.ID = "htmlPageNameTD"
        __BuildControl__control20(row.Cells)
        Return row
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "textright")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 100px")
        Dim parser As IParserAccessor = cell
        ' This is the same label text as the dynamic template row. The two rows look alike, and
        ' selectIsDynamic keeps only one of them visible at a time.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            专题页模板" & vbCrLf & "                        "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtListHtmlTempletPage() As Tordevik.Control.TextBox
        Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        txtListHtmlTempletPage = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtListHtmlTempletPage"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtListHtmlTempletPageTip() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        txtListHtmlTempletPageTip = ctrl
        ctrl.ID = "txtListHtmlTempletPageTip"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "msgNormal")
        Dim parser As IParserAccessor = ctrl
        ' The tip says the topic file is produced from the topic page template. The dynamic row's
        ' tip repeats the same words.
        parser.AddParsedSubObject(New LiteralControl("专题文件将根据专题页模板生成" & vbCrLf & "                            "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As Tordevik.Control.Validator.CustomClientValidator
        Dim validator As Tordevik.Control.Validator.CustomClientValidator = New Tordevik.Control.Validator.CustomClientValidator()
        ' Must match a JavaScript function on the page. The one rendered with this cell rejects
        ' empty or all-space input.
        validator.ClientFunction = "validateListHtmlTempletPage"
        validator.ErrorMessage = "专题页模板不能为空。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control28(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.CustomClientValidator = __BuildControl__control29()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainertxtListHtmlTempletPage() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainertxtListHtmlTempletPage = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainertxtListHtmlTempletPage"
        ctrl.ContainerId = "sumMenu"
        ctrl.ControlToValidate = "txtListHtmlTempletPage"
        ctrl.Nullable = False
        __BuildControl__control28(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        Dim templetBox As Tordevik.Control.TextBox = __BuildControltxtListHtmlTempletPage()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(templetBox)
        Dim templetTip As HtmlGenericControl = __BuildControltxtListHtmlTempletPageTip()
        parser.AddParsedSubObject(templetTip)
        Dim templetValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainertxtListHtmlTempletPage()
        parser.AddParsedSubObject(templetValidator)
        ' Same render delegate pattern as the file name cell. Only __Render__control27 writes the
        ' picker image and the check script, so without the delegate neither would reach the page.
        cell.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control27))
        Return cell
    End Function

    ''' <summary>
    ''' Same layout as the file name cell. The check returns val().trim() != "", so a box holding
    ''' only spaces fails: "   " trims to "" and gives false.
    ''' </summary>
    Private Sub __Render__control27(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(0).RenderControl(__w)
        ' selectTempleFile receives the server ID, not the ClientID. The temple_ callbacks emitted
        ' at the end of __RenderContent2 write the chosen path back by ClientID, so this argument
        ' and the callback names must change together.
        __w.Write(vbCrLf & "                            <img alt=""选择专题页模板"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectTempleFile('txtListHtmlTempletPage')"" />" & vbCrLf & "                            ")
        ' The tip and validator follow the picker image, so the image sits directly after the box.
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(2).RenderControl(__w)
        ' 319721 + 376 = 320097, where the dynamic template cell's range starts.
        MyBase.WriteUTF8ResourceString(__w, 319721, 376, False)
        __w.Write(txtListHtmlTempletPage.ClientID)
        __w.Write(""";" & vbCrLf & "                                    return $(""#"" + id).val().trim() != """";" & vbCrLf & "                                }" & vbCrLf & "                            </script>" & vbCrLf & vbCrLf & "                        ")
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control25(ByVal __ctrl As HtmlTableCellCollection)
        Dim labelCell As HtmlTableCell = __BuildControl__control26()
        __ctrl.Add(labelCell)
        Dim inputCell As HtmlTableCell = __BuildControl__control27()
        __ctrl.Add(inputCell)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllistHtmlTempletTD() As HtmlTableRow
        Dim row As HtmlTableRow = New HtmlTableRow()
        listHtmlTempletTD = row
        row.TemplateControl = Me
        row.ID = "listHtmlTempletTD"
        __BuildControl__control25(row.Cells)
        Return row
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "textright")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 100px")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            专题页模板" & vbCrLf & "                        "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtListDynamicTempletPage() As Tordevik.Control.TextBox
        Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        ' The box for the template used in dynamic viewing. Its ClientID is written both into its
        ' own check script and into the temple_txtListDynamicTempletPage callback at the end of
        ' __RenderContent2.
        txtListDynamicTempletPage = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtListDynamicTempletPage"
        ctrl.Width = New Unit(300.0, UnitType.Pixel)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtListDynamicTempletPageTip() As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        txtListDynamicTempletPageTip = ctrl
        ctrl.ID = "txtListDynamicTempletPageTip"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "msgNormal")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("专题文件将根据专题页模板生成" & vbCrLf & "                            "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As Tordevik.Control.Validator.CustomClientValidator
        Dim validator As Tordevik.Control.Validator.CustomClientValidator = New Tordevik.Control.Validator.CustomClientValidator()
        ' Same rule as the static template check, for the box used when dynamic viewing is chosen.
        validator.ClientFunction = "validateListDynamicTempletPage"
        ' The message matches the static template check, because the two boxes take the same kind
        ' of value.
        validator.ErrorMessage = "专题页模板不能为空。"
        Return validator
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control33(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.CustomClientValidator = __BuildControl__control34()
        __ctrl.Add(validator)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer2() As Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer2 = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer2"
        ctrl.ContainerId = "sumMenu"
        ctrl.ControlToValidate = "txtListDynamicTempletPage"
        ctrl.Nullable = False
        __BuildControl__control33(ctrl.Validators)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        Dim templetBox As Tordevik.Control.TextBox = __BuildControltxtListDynamicTempletPage()
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(templetBox)
        Dim templetTip As HtmlGenericControl = __BuildControltxtListDynamicTempletPageTip()
        parser.AddParsedSubObject(templetTip)
        Dim templetValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer2()
        parser.AddParsedSubObject(templetValidator)
        ' The render delegate for the dynamic template cell, parallel to __Render__control27 for
        ' the static one.
        cell.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control32))
        Return cell
    End Function

    ''' <summary>
    ''' Same layout for the dynamic template box. 320097 + 378 = 320475, the first offset used by
    ''' __RenderContent2.
    ''' </summary>
    Private Sub __Render__control32(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(0).RenderControl(__w)
        ' Passes the server ID, matching the temple_txtListDynamicTempletPage function emitted in
        ' __RenderContent2.
        __w.Write(vbCrLf & "                            <img alt=""选择专题页模板"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectTempleFile('txtListDynamicTempletPage')"" />" & vbCrLf & "                            ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(2).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 320097, 378, False)
        __w.Write(txtListDynamicTempletPage.ClientID)
        __w.Write(""";" & vbCrLf & "                                    return $(""#"" + id).val().trim() != """";" & vbCrLf & "                                }" & vbCrLf & "                            </script>" & vbCrLf & vbCrLf & "                        ")
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control30(ByVal __ctrl As HtmlTableCellCollection)
        Dim labelCell As HtmlTableCell = __BuildControl__control31()
        __ctrl.Add(labelCell)
        Dim inputCell As HtmlTableCell = __BuildControl__control32()
        __ctrl.Add(inputCell)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldynamicTempletTD() As HtmlTableRow
        Dim row As HtmlTableRow = New HtmlTableRow()
        dynamicTempletTD = row
        row.TemplateControl = Me
        row.ID = "dynamicTempletTD"
        ' Hidden at first because static output is the preselected mode in
        ' __BuildControl__control19. htmlPageNameTD and listHtmlTempletTD carry no display: none,
        ' so the first render already matches that default.
        CType(row, IAttributeAccessor).SetAttribute("style", "display: none")
        __BuildControl__control30(row.Cells)
        Return row
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "开放浏览"
        item.Value = "1"
        ' The handler receives the clicked item as this and reads its value.
        CType(item, IAttributeAccessor).SetAttribute("onclick", "changePurviewType(this)")
        item.Selected = True
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "要求登录"
        item.Value = "2"
        CType(item, IAttributeAccessor).SetAttribute("onclick", "changePurviewType(this)")
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As ListItem
        Dim item As ListItem = New ListItem()
        item.Text = "指定用户组"
        item.Value = "3"
        CType(item, IAttributeAccessor).SetAttribute("onclick", "changePurviewType(this)")
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control35(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control36()
        __ctrl.Add(firstItem)
        Dim secondItem As ListItem = __BuildControl__control37()
        __ctrl.Add(secondItem)
        Dim thirdItem As ListItem = __BuildControl__control38()
        __ctrl.Add(thirdItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldropRule() As RadioButtonList
        Dim ctrl As RadioButtonList = New RadioButtonList()
        dropRule = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dropRule"
        ' Flow layout with horizontal direction, like the other radio lists on this form.
        ctrl.RepeatLayout = RepeatLayout.Flow
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        __BuildControl__control35(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "textright")
        CType(cell, IAttributeAccessor).SetAttribute("style", "width: 100px")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            指定用户组" & vbCrLf & "                        "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldropUserGroup() As CheckBoxList
        Dim ctrl As CheckBoxList = New CheckBoxList()
        dropUserGroup = ctrl
        ' No items are added here, so the list renders empty unless page code fills it before
        ' rendering. The hint text next to it says the checked groups are the ones allowed to view
        ' the topic.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dropUserGroup"
        ctrl.RepeatLayout = RepeatLayout.Flow
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Dim userGroupList As CheckBoxList = __BuildControldropUserGroup()
        parser.AddParsedSubObject(userGroupList)
        ' Div6 is a plain HTML id and is not reached by any script shown here.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div id=""Div6"" class=""msgNone"">" & vbCrLf & "                                指定能够浏览该专题的的用户组,只有指定的用户组才能浏览到该专题" & vbCrLf & "                            </div>" & vbCrLf & "                        "))
        Return cell
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control39(ByVal __ctrl As HtmlTableCellCollection)
        Dim labelCell As HtmlTableCell = __BuildControl__control40()
        __ctrl.Add(labelCell)
        Dim inputCell As HtmlTableCell = __BuildControl__control41()
        __ctrl.Add(inputCell)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsetUserGroup() As HtmlTableRow
        Dim row As HtmlTableRow = New HtmlTableRow()
        setUserGroup = row
        row.TemplateControl = Me
        ' Hidden until changePurviewType sees value 3. Open viewing, value 1, is the preselected
        ' rule.
        CType(row, IAttributeAccessor).SetAttribute("style", "display: none")
        row.ID = "setUserGroup"
        __BuildControl__control39(row.Cells)
        Return row
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control43() As ListItem
        Dim item As ListItem = New ListItem()
        ' The comment options use the strings "True" and "False" as values. Here "True" allows
        ' comments and is preselected.
        item.Value = "True"
        item.Selected = True
        item.Text = "允许评论"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "False"
        item.Text = "不允许评论"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control42(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control43()
        __ctrl.Add(firstItem)
        Dim secondItem As ListItem = __BuildControl__control44()
        __ctrl.Add(secondItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonListAllowComment() As RadioButtonList
        Dim ctrl As RadioButtonList = New RadioButtonList()
        RadioButtonListAllowComment = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadioButtonListAllowComment"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ctrl.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control42(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control46() As ListItem
        Dim item As ListItem = New ListItem()
        ' In the review list the meaning is reversed: "False" publishes directly and is
        ' preselected, while "True" waits for review.
        item.Value = "False"
        item.Selected = True
        item.Text = "直接发表"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control47() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "True"
        item.Text = "审核后发表"
        Return item
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control45(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control46()
        __ctrl.Add(firstItem)
        Dim secondItem As ListItem = __BuildControl__control47()
        __ctrl.Add(secondItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonListCommentRequireAudit() As RadioButtonList
        Dim ctrl As RadioButtonList = New RadioButtonList()
        RadioButtonListCommentRequireAudit = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RadioButtonListCommentRequireAudit"
        ctrl.RepeatDirection = RepeatDirection.Horizontal
        ctrl.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control45(ctrl.Items)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDropDownListVoteGroup() As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        ' No items are added here either, so the drop-down renders empty unless page code adds the
        ' vote groups.
        DropDownListVoteGroup = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "DropDownListVoteGroup"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Tordevik.Control.Button
        Dim ctrl As Tordevik.Control.Button = New Tordevik.Control.Button()
        btnSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ' Client validation is on, so every ValidatorContainer reporting to sumMenu is checked
        ' before the postback.
        ctrl.EnableClientValidate = True
        ' The spaced two-character caption is the submit label, and the back button below uses the
        ' same spacing.
        ctrl.Text = "提 交"
        ' Removing before adding leaves exactly one Click subscription even if this builder runs
        ' again on the same instance, so btnSave_Click runs once per submit. RemoveHandler on a
        ' handler not yet attached does nothing.
        RemoveHandler ctrl.Click, AddressOf MyBase.btnSave_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnSave_Click
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlButton1() As Tordevik.Control.Button
        Dim ctrl As Tordevik.Control.Button = New Tordevik.Control.Button()
        Button1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Button1"
        ' Client validation is off so that going back works even while required fields are empty
        ' or invalid.
        ctrl.EnableClientValidate = False
        ctrl.Text = "返 回"
        ' Same remove-then-add pattern as btnSave, here bound to the base class's Button1_Click.
        RemoveHandler ctrl.Click, AddressOf MyBase.Button1_Click
        AddHandler ctrl.Click, AddressOf MyBase.Button1_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Six ValidatorContainers point at this ID. It is added last, so it renders as Controls(31)
    ''' after the buttons.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlsumMenu() As Tordevik.Control.Validator.ValidatorSummary
        Dim ctrl As Tordevik.Control.Validator.ValidatorSummary = New Tordevik.Control.Validator.ValidatorSummary()
        sumMenu = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "sumMenu"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        ' Each builder both creates a control and stores it in its field, so when this sub returns
        ' every field the render methods read, including the ones whose ClientIDs go into script,
        ' has been set.
        Dim builtSetModule As HtmlAnchor = __BuildControlsetModule()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(builtSetModule)
        Dim builtSetRule As HtmlAnchor = __BuildControlsetRule()
        parser.AddParsedSubObject(builtSetRule)
        Dim builtSetComment As HtmlAnchor = __BuildControlsetComment()
        parser.AddParsedSubObject(builtSetComment)
        Dim builtSpecialType As RadioButtonList = __BuildControldplSpecialType()
        parser.AddParsedSubObject(builtSpecialType)
        Dim builtSpecialCode As Label = __BuildControltxtSpecialCode()
        parser.AddParsedSubObject(builtSpecialCode)
        Dim builtSpecialId As HiddenField = __BuildControlhiddenSpecialId()
        parser.AddParsedSubObject(builtSpecialId)
        Dim builtSpecialName As Tordevik.Control.TextBox = __BuildControltxtSpecialName()
        parser.AddParsedSubObject(builtSpecialName)
        Dim builtSpecialNameTip As HtmlGenericControl = __BuildControltxtSpecialNameTip()
        parser.AddParsedSubObject(builtSpecialNameTip)
        Dim builtValidator1 As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(builtValidator1)
        Dim builtShowOrder As Tordevik.Control.TextBox = __BuildControltxtShowOrder()
        parser.AddParsedSubObject(builtShowOrder)
        Dim builtShowOrderTip As HtmlGenericControl = __BuildControltxtShowOrderTip()
        parser.AddParsedSubObject(builtShowOrderTip)
        Dim builtValidator4 As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer4()
        parser.AddParsedSubObject(builtValidator4)
        Dim builtIsEnable As RadioButtonList = __BuildControlradioIsEnable()
        parser.AddParsedSubObject(builtIsEnable)
        Dim builtAllowContent As CheckBox = __BuildControlcheckAllowContent()
        parser.AddParsedSubObject(builtAllowContent)
        Dim builtNaviPicture As TextBox = __BuildControltxtNaviPicture()
        parser.AddParsedSubObject(builtNaviPicture)
        ' The link row is added whole. Its cells and their children belong to the row, not to this
        ' content area, so they take no indices here and the next control is index 16.
        Dim builtUrlAddressRow As HtmlTableRow = __BuildControlurlAddressTd()
        parser.AddParsedSubObject(builtUrlAddressRow)
        Dim builtNaviPosition As TextBox = __BuildControltxtNaviPosition()
        parser.AddParsedSubObject(builtNaviPosition)
        Dim builtIntroduction As TextBox = __BuildControltxtIntroduction()
        parser.AddParsedSubObject(builtIntroduction)
        Dim builtMetaKeywords As Tordevik.Control.TextBox = __BuildControltxtMetaKeywords()
        parser.AddParsedSubObject(builtMetaKeywords)
        Dim builtMetaDescription As Tordevik.Control.TextBox = __BuildControltxtMetaDescription()
        parser.AddParsedSubObject(builtMetaDescription)
        Dim builtIsDynamic As RadioButtonList = __BuildControlradioIsDynamic()
        parser.AddParsedSubObject(builtIsDynamic)
        Dim builtPageNameRow As HtmlTableRow = __BuildControlhtmlPageNameTD()
        parser.AddParsedSubObject(builtPageNameRow)
        Dim builtHtmlTempletRow As HtmlTableRow = __BuildControllistHtmlTempletTD()
        parser.AddParsedSubObject(builtHtmlTempletRow)
        Dim builtDynamicTempletRow As HtmlTableRow = __BuildControldynamicTempletTD()
        parser.AddParsedSubObject(builtDynamicTempletRow)
        Dim builtRule As RadioButtonList = __BuildControldropRule()
        parser.AddParsedSubObject(builtRule)
        Dim builtUserGroupRow As HtmlTableRow = __BuildControlsetUserGroup()
        parser.AddParsedSubObject(builtUserGroupRow)
        Dim builtAllowComment As RadioButtonList = __BuildControlRadioButtonListAllowComment()
        parser.AddParsedSubObject(builtAllowComment)
        Dim builtCommentAudit As RadioButtonList = __BuildControlRadioButtonListCommentRequireAudit()
        parser.AddParsedSubObject(builtCommentAudit)
        Dim builtVoteGroup As DropDownList = __BuildControlDropDownListVoteGroup()
        parser.AddParsedSubObject(builtVoteGroup)
        ' The two buttons come after every input, so they render at the bottom inside the
        ' submitWrap block, followed only by the summary.
        Dim builtSave As Tordevik.Control.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(builtSave)
        Dim builtBack As Tordevik.Control.Button = __BuildControlButton1()
        parser.AddParsedSubObject(builtBack)
        Dim builtSummary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumMenu()
        parser.AddParsedSubObject(builtSummary)
        ' With a render delegate set, the children of this content area appear only where
        ' __RenderContent2 renders them by index.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent2))
    End Sub

    ''' <summary>
    ''' Writes the whole content area. Controls(n) is the n-th child added by
    ''' __BuildControlContent2, so the two methods must keep the same order. 0 to 2 are the tab
    ''' links, 3 the topic type list, 15 the link row, 20 the output mode list, 21 to 23 the file
    ''' name and template rows, 24 the viewing rule list, 25 the user group row, 29 and 30 the
    ''' buttons, and 31 the summary. Inserting a control anywhere shifts every later index, so
    ''' controls render in the wrong slots.
    ''' </summary>
    Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        ' Each WriteUTF8ResourceString call copies a fixed byte range (offset, length) out of the
        ' string resource loaded in the constructor. The markup and these numbers belong together,
        ' and the ranges run end to end. For example, 320475 + 714 = 321189, which is where the
        ' next range starts, and 321189 + 302 = 321491 after that. Editing the markup without
        ' these numbers cuts the page off mid-tag or mid-script.
        MyBase.WriteUTF8ResourceString(__w, 320475, 714, False)
        ' Script on this page reaches server controls by ClientID, because the master page's
        ' naming container prefixes their HTML ids. The text before and after each ClientID is one
        ' JavaScript statement split around it.
        __w.Write(urlAddressTd.ClientID)
        ' Setting style.display to an empty string removes the inline value. An element rendered
        ' with display: none then shows with its default display, which is how the tabs and rows
        ' reappear.
        __w.Write(""").style.display = ""none"";" & vbCrLf & "                $get(""")
        __w.Write(setModule.ClientID)
        __w.Write(""").style.display = """";" & vbCrLf & "                $get(""")
        __w.Write(setRule.ClientID)
        ' tdAllowContent is written as a fixed id, not a ClientID, so that element must stay plain
        ' HTML. As a server control inside the content area it would get a prefixed id, $get would
        ' return null, and the style access would throw.
        __w.Write(""").style.display = """";" & vbCrLf & "                $get(""tdAllowContent"").style.display = """";" & vbCrLf & vbCrLf & "                $(""#")
        __w.Write(txtUrlAddress.ClientID)
        ' causeValidation is switched so that only the fields of the chosen topic type block
        ' submission. A common topic checks the page file name and both template boxes but not the
        ' link address; a link topic does the reverse. A new type-specific field needs a matching
        ' switch in both branches.
        __w.Write(""").attr(""causeValidation"", ""false"");" & vbCrLf & "                $(""#")
        __w.Write(txtSpecialHtmlPageName.ClientID)
        __w.Write(""").attr(""causeValidation"", ""true"");" & vbCrLf & "                $(""#")
        __w.Write(txtListHtmlTempletPage.ClientID)
        __w.Write(""").attr(""causeValidation"", ""true"");" & vbCrLf & "                $(""#")
        __w.Write(txtListDynamicTempletPage.ClientID)
        ' This branch is the link topic, value 1 in dplSpecialType. It shows the link row and
        ' hides the template and rights tabs and the allow-content cell.
        __w.Write(""").attr(""causeValidation"", ""true"");" & vbCrLf & "            }" & vbCrLf & "            else//链接专题" & vbCrLf & "            {" & vbCrLf & "                $(""#")
        __w.Write(txtUrlAddress.ClientID)
        __w.Write(""").attr(""causeValidation"", ""true"");" & vbCrLf & "                $get(""")
        __w.Write(urlAddressTd.ClientID)
        __w.Write(""").style.display = """";" & vbCrLf & "                $get(""")
        __w.Write(setModule.ClientID)
        __w.Write(""").style.display = ""none"";" & vbCrLf & "                $get(""")
        __w.Write(setRule.ClientID)
        __w.Write(""").style.display = ""none"";" & vbCrLf & "                $get(""tdAllowContent"").style.display = ""none"";" & vbCrLf & vbCrLf & "                $(""#")
        __w.Write(txtSpecialHtmlPageName.ClientID)
        __w.Write(""").attr(""causeValidation"", ""false"");" & vbCrLf & "                $(""#")
        __w.Write(txtListHtmlTempletPage.ClientID)
        __w.Write(""").attr(""causeValidation"", ""false"");" & vbCrLf & "                $(""#")
        __w.Write(txtListDynamicTempletPage.ClientID)
        ' This range finishes the causeValidation statement begun with txtListDynamicTempletPage's
        ' ClientID, so it has to open with the closing quote of that selector.
        MyBase.WriteUTF8ResourceString(__w, 321189, 302, True)
        ' txtNaviPicture's ClientID is the only control reference between these two resource
        ' ranges, so the script there reaches the picture box by its prefixed id.
        __w.Write(txtNaviPicture.ClientID)
        ' 321491 + 788 = 322279, which is the offset written right after the three tab links.
        MyBase.WriteUTF8ResourceString(__w, 321491, 788, False)
        ' The static template callback writes the chosen path into its box by ClientID; the
        ' dynamic one follows in the same script.
        __w.Write(txtListHtmlTempletPage.ClientID)
        __w.Write(""").value = path;" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function temple_txtListDynamicTempletPage(path) {" & vbCrLf & "            $get(""")
        __w.Write(txtListDynamicTempletPage.ClientID)
        ' The first tab uses a fixed anchor. The other three are server controls so the link topic
        ' branch can hide setModule and setRule by ClientID; setComment stays visible for both
        ' types.
        __w.Write(""").value = path;" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf & "    <div class=""tabs"">" & vbCrLf & "        <ul class=""tabNavigation"">" & vbCrLf & "            <li><a href=""#first"" class=""selected"">基本设置</a> </li>" & vbCrLf & "            <li>")
        ' The three tab anchors render inside li items in the order setModule, setRule,
        ' setComment, matching indices 0 to 2.
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write("</li>" & vbCrLf & "            <li>")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write("</li>" & vbCrLf & "            <li>")
        parameterContainer.Controls(2).RenderControl(__w)
        ' 322279 + 434 = 322713, the next offset. This range sits between the last tab link and
        ' the type list, so it has to close the tab list and open the form markup around the
        ' radios.
        MyBase.WriteUTF8ResourceString(__w, 322279, 434, False)
        ' The type radios are rendered before the script that reads them, so the ready handler
        ' finds them by ClientID.
        parameterContainer.Controls(3).RenderControl(__w)
        ' On load, the layout follows whichever type radio is checked, and the click handler
        ' repeats this on every change. The rows and tabs rendered with display: none therefore
        ' end up matching the current type. "input[checked]" matches the checked attribute as
        ' rendered, so later clicks are handled only by the click binding.
        __w.Write(vbCrLf & vbCrLf & "                            <script type=""text/javascript"">" & vbCrLf & "                                $(function() {" & vbCrLf & "                                    changeSpecialType($(""#")
        __w.Write(dplSpecialType.ClientID)
        __w.Write(""").find(""input[checked]"")[0]);" & vbCrLf & "                                    $(""#")
        __w.Write(dplSpecialType.ClientID)
        __w.Write(""").find(""input"").click(function() {" & vbCrLf & "                                        changeSpecialType(this);" & vbCrLf & "                                    });" & vbCrLf & "                                    changeSpecialType($(""#")
        __w.Write(dplSpecialType.ClientID)
        ' The selector opened with $("# before this ClientID is closed inside this range, so the
        ' range has to begin with the rest of that third changeSpecialType call.
        MyBase.WriteUTF8ResourceString(__w, 322713, 394, False)
        parameterContainer.Controls(4).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 323107, 286, False)
        ' hiddenSpecialId, the name box, its tip and its validator are written with only
        ' whitespace between them, so all four share one table cell.
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(8).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 323393, 286, False)
        ' The show order box, its tip and its validator follow the same three-part pattern as the
        ' name field.
        parameterContainer.Controls(9).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(10).RenderControl(__w)
        __w.Write(vbCrLf & "                            ")
        parameterContainer.Controls(11).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 323679, 286, False)
        ' 323679 + 286 = 323965, the offset of the range between the enable list and the
        ' allow-content box.
        parameterContainer.Controls(12).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 323965, 330, False)
        parameterContainer.Controls(13).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 324295, 286, False)
        parameterContainer.Controls(14).RenderControl(__w)
        ' The picker image is written as literal markup after the picture box, and its cell and
        ' row are closed right here.
        __w.Write(vbCrLf & "                            <img alt=""选择专题图片"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectImageFile()"" />" & vbCrLf & "                           " & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    ")
        ' The link row renders its own tr and cells, keeping the display: none it was built with
        ' until the type script clears it.
        parameterContainer.Controls(15).RenderControl(__w)
        ' The navigation row is plain literal markup around Controls(16), with the same textright
        ' label cell as the built rows.
        __w.Write(vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                            专题导航" & vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            ")
        parameterContainer.Controls(16).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 324581, 286, False)
        parameterContainer.Controls(17).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 324867, 317, False)
        parameterContainer.Controls(18).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 325184, 284, False)
        parameterContainer.Controls(19).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 325468, 520, False)
        parameterContainer.Controls(20).RenderControl(__w)
        ' checkisdynamic finds the output mode radios by ClientID, using the same split-statement
        ' pattern as above.
        __w.Write(vbCrLf & vbCrLf & "                            <script type=""text/javascript"">" & vbCrLf & "                                function checkisdynamic() {" & vbCrLf & vbCrLf & "                                    var radioIsDynamicId = """)
        __w.Write(radioIsDynamic.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 325988, 322, True)
        __w.Write(radioIsDynamic.ClientID)
        __w.Write(""").find(""input[checked]"")[0]);" & vbCrLf & "                                    $(""#")
        ' Like the type list, the output mode list is bound twice: the checked radio is passed
        ' once and a handler is bound for later clicks.
        __w.Write(radioIsDynamic.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 326310, 298, True)
        ' The three mode rows render their cells, and those cells' delegates write the ranges from
        ' 319347 to 320475. Resource offsets therefore do not follow output order: those ranges
        ' appear in the page after the 326310 range here.
        parameterContainer.Controls(21).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(22).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(23).RenderControl(__w)
        ' 326608 + 476 = 327084, the range between the mode rows and the viewing rule list.
        MyBase.WriteUTF8ResourceString(__w, 326608, 476, False)
        parameterContainer.Controls(24).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 327084, 676, False)
        ' The user group row keeps its display: none until changePurviewType sees value 3.
        parameterContainer.Controls(25).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 327760, 477, False)
        ' Indices 26 to 28 are the two comment option lists and the vote group list, each preceded
        ' by its own resource range.
        parameterContainer.Controls(26).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 328237, 292, False)
        parameterContainer.Controls(27).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 328529, 289, False)
        parameterContainer.Controls(28).RenderControl(__w)
        ' Closes the last cell, row, table and the tab containers opened earlier, then opens
        ' submitWrap for the buttons.
        __w.Write(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    <div class=""submitWrap"">" & vbCrLf & "        ")
        parameterContainer.Controls(29).RenderControl(__w)
        __w.Write(vbCrLf & "        ")
        parameterContainer.Controls(30).RenderControl(__w)
        __w.Write(vbCrLf & "    </div>" & vbCrLf & "    ")
        ' The summary renders after the buttons and outside submitWrap. The six containers report
        ' to it through ContainerId sumMenu.
        parameterContainer.Controls(31).RenderControl(__w)
        ' changePurviewType shows the user group row only for the "specified user group" option,
        ' value 3. obj.value is a string, and "3" == 3 is true under JavaScript loose equality, so
        ' no parsing is needed. Values 1 and 2 hide the row.
        __w.Write(vbCrLf & vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "        function changePurviewType(obj) {" & vbCrLf & "            var optValue = obj.value;" & vbCrLf & "            if (optValue == 3) {" & vbCrLf & "                $get(""")
        __w.Write(setUserGroup.ClientID)
        __w.Write(""").style.display = """";" & vbCrLf & "            }" & vbCrLf & "            else {" & vbCrLf & "                $get(""")
        __w.Write(setUserGroup.ClientID)
        ' selectIsDynamic treats value 1 as dynamic viewing and shows only the dynamic template
        ' row. Any other value, in practice 0 for static files, shows the file name and static
        ' template rows instead. These values must stay in step with the items built in
        ' __BuildControl__control18 and __BuildControl__control19.
        __w.Write(""").style.display = ""none"";" & vbCrLf & "            }" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function selectIsDynamic(obj) {" & vbCrLf & "            if (obj.value == 1)//动态" & vbCrLf & "            {" & vbCrLf & vbCrLf & "                $get(""")
        __w.Write(htmlPageNameTD.ClientID)
        __w.Write(""").style.display = ""none"";" & vbCrLf & "                $get(""")
        __w.Write(listHtmlTempletTD.ClientID)
        __w.Write(""").style.display = ""none"";" & vbCrLf & "                $get(""")
        __w.Write(dynamicTempletTD.ClientID)
        __w.Write(""").style.display = """";" & vbCrLf & vbCrLf & "            }" & vbCrLf & "            else {" & vbCrLf & vbCrLf & "                $get(""")
        __w.Write(htmlPageNameTD.ClientID)
        __w.Write(""").style.display = """";" & vbCrLf & "                $get(""")
        __w.Write(listHtmlTempletTD.ClientID)
        __w.Write(""").style.display = """";" & vbCrLf & "                $get(""")
        __w.Write(dynamicTempletTD.ClientID)
        ' 328818 + 797 = 329615 ends the last range. Counting from 319347, where
        ' __Render__control22 starts, the ranges used by this class cover 10268 bytes of the
        ' resource.
        MyBase.WriteUTF8ResourceString(__w, 328818, 797, True)
        __w.Write(txtSpecialCode.ClientID)
        ' The last statement sets value on the element found by txtSpecialCode's ClientID and then
        ' calls callService, and the script block closes here.
        __w.Write(""").value = number;" & vbCrLf & vbCrLf & "            callService();" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_special_updatespecial_aspx)
        ' The path is relative to ~/admin/Special/, so it resolves to ~/admin/form.master, the
        ' file listed as dependencies(1).
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        ' InitializeCulture is called here, before the templates are registered, so any culture
        ' settings from the page apply before controls are created.
        Me.InitializeCulture()
        ' "navigator" and "content" must equal ContentPlaceHolder IDs in form.master; a mismatch
        ' makes the page fail while its control tree is built.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        ' Only whitespace literals sit at page level; all visible markup comes through the two
        ' content templates.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        ' The base runs first, then the resource pointer is set. After that the tree is built, and
        ' the dependencies are attached last.
        MyBase.FrameworkInitialize()
        ' The resource pointer must be set before rendering reads any offset from it. The resource
        ' itself is loaded once in the constructor.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        ' Adds the shared dependency object built in the constructor, so a change to any of the
        ' four listed files invalidates this page.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' ASP.NET uses this value when validating view state for this page type. Changing it makes
        ' view state posted from pages already served fail validation.
        Return 1843871048
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Handing the request straight to the base runs the normal page life cycle, which calls
        ' FrameworkInitialize above before any event handler.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
