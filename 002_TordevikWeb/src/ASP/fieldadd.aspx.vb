' Builds and renders an admin form that collects the settings of a new custom field: its name,
' display title, tool tip, required flag, order, data type, control kind, size, default values,
' options, width, height and option values. New caches a string resource and a file-dependency
' list in Shared fields. FrameworkInitialize attaches both to each request and calls
' __BuildControlTree, which registers two content templates for the master page. When the
' "content" template runs, __BuildControlContent2 creates every input, tip span, validator
' container and button. Each one is stored in the base-class field of the same name and added as a
' child in a fixed order. __RenderContent2 then writes the region by mixing fixed markup and
' resource slices with those children, picked by index. Click handling for btnOk, btnSet and
' btnBack comes from the base class, and all nine validator containers report to summary1.
Imports Tordevik.Web
Imports Microsoft.VisualBasic


Namespace Global.ASP

''' <summary>
''' Page class for ~/admin/CustomFields/fieldadd.aspx, built on fieldadd, which holds the control
''' fields and the btnOk, btnSet and btnBack handlers wired here. IRequiresSessionState gives each
''' request read and write access to session state. Each __BuildControl method creates one control,
''' stores it and configures it.
''' </summary>
Public Class admin_customfields_fieldadd_aspx
    Inherits Tordevik.Web.Manage.CustomFields.fieldadd
    Implements Global.System.Web.SessionState.IRequiresSessionState, Global.System.Web.IHttpHandler

    ''' <summary>
    ''' This flag is shared by every instance in the application domain; see the constructor.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Holds what ReadStringResource returned for the first instance. FrameworkInitialize hands it
    ''' to SetStringResourcePointer with offset 0, and from then on every WriteUTF8ResourceString
    ''' call and every CreateResourceBasedLiteralControl call reads its markup as an offset and
    ''' length into this one shared object.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Holds the wrapped form of the four app-relative paths listed in New. It is built once per
    ''' application domain and added to each page instance in FrameworkInitialize, after the control
    ''' tree exists.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        ' The base constructor runs first, so the base-class control fields exist before any
        ' builder assigns them.
        MyBase.New()
        ' This is set on every instance, not only the first, because it is per-object state.
        ' Relative URLs used by this page, such as "../form.master" and
        ' "../service/column.asmx/...", resolve against the folder of this path.
        Me.AppRelativeVirtualPath = "~/admin/CustomFields/fieldadd.aspx"
        ' The string resource and the dependency list are built by the first instance only and
        ' kept in Shared fields, so every later request reuses them. The flag is set last, so an
        ' exception during setup leaves it False and the next instance tries again.
        If Not __initialized Then
            ' The offsets used later, 42849 to 51122 across the repeater template and
            ' __RenderContent2, are positions inside this block. A different resource would
            ' misplace every slice.
            __stringResource = Me.ReadStringResource()
            ' New String(3) gives four slots, 0 to 3, because the VB bound is the last index, not
            ' the count. A fifth dependency needs the bound raised to 4.
            Dim dependencies As String() = New String(3) {}
            ' These paths use "~", so they name the same files wherever the page sits. The
            ' relative MasterPageFile set in __BuildControlTree does depend on the page's folder.
            dependencies(0) = "~/admin/CustomFields/fieldadd.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' The page, both master pages and the footer control are wrapped here once.
            ' FrameworkInitialize attaches them to every response, so output the framework caches
            ' for this page is tied to these four files.
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    ''' <summary>
    ''' Casts the request's profile to DefaultProfile. A profile object of an unrelated type makes
    ''' the cast throw.
    ''' </summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Returns the HttpApplication handling the current request, read fresh from Context on each
    ''' access. Nothing is cached on the page.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    ''' <summary>
    ''' Fills the "navigator" placeholder of the master page with a breadcrumb, home &gt;
    ''' custom-field management &gt; add custom field. The link "fieldlist.aspx" is relative, so
    ''' from this page's folder it points to ~/admin/CustomFields/fieldlist.aspx.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlContent1(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        ' The whole breadcrumb is one LiteralControl with no server controls inside, so it is
        ' written out exactly as given. The "&gt;" entities show as ">" separators in the browser.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    首页 &gt; <a href=""fieldlist.aspx"">用户自定义管理</a> &gt;" & vbCrLf & "    新增用户自定义字段" & vbCrLf))
    End Sub

    ''' <summary>
    ''' Builds child 0 of the content region. A Literal writes its Text with no surrounding element,
    ''' so whatever Text it holds at render time appears directly after resource slice 43459 and
    ''' before the hidden class id field.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControllblClassName() As Global.System.Web.UI.WebControls.Literal
        Dim ctrl As Global.System.Web.UI.WebControls.Literal = New Global.System.Web.UI.WebControls.Literal()
        ' The new control goes into the base-class field before any property is set, so code in
        ' the base class reaches it through lblClassName. Its Text starts empty.
        lblClassName = ctrl
        ' Each builder points TemplateControl at this page, so the control resolves relative paths
        ' and resources against this page and not against the master page.
        ctrl.TemplateControl = Me
        ctrl.ID = "lblClassName"
        ctrl.Text = ""
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds child 1. A HiddenField renders as an input of type hidden and posts its Value back
    ''' with the form. Unlike the text boxes, this builder makes no ApplyStyleSheetSkin call. Its
    ''' ClientID is also written into the client script in __RenderContent2.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlhiddenClassId() As Global.System.Web.UI.WebControls.HiddenField
        Dim ctrl As Global.System.Web.UI.WebControls.HiddenField = New Global.System.Web.UI.WebControls.HiddenField()
        hiddenClassId = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hiddenClassId"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds child 2, the box for the field's code name. Both of its checks, the pattern and the
    ''' server lookup, hang off ValidatorContainer1 and not off this control itself.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtFieldName() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        txtFieldName = ctrl
        ctrl.TemplateControl = Me
        ' The style-sheet skin is applied before ID and the other properties are set, so values
        ' written afterwards win over the skin. The tip spans are HtmlGenericControls and get no
        ' skin.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtFieldName"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds child 3, an empty server-side span placed right after the field-name box. As a server
    ''' control, it renders with its ClientID, which can differ from "txtFieldNameTip". The
    ''' txtTitleTip span in the repeater rows is plain markup and keeps its literal id.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtFieldNameTip() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtFieldNameTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtFieldNameTip"
        Return ctrl
    End Function

    ''' <summary>
    ''' Makes the first check for the field name. Only a Regex and an ErrorMessage are set, and the
    ''' ErrorMessage asks that the name not be empty and start with a letter. A name such as
    ''' "name_1" fits the pattern: "n" is the leading letter and "ame_1" is covered by the repeated
    ''' class.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control3() As Global.Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = New Global.Tordevik.Control.Validator.InputStringClientValidator()
        ' The pattern needs a letter first, followed by letters, digits or underscores. The {0,}
        ' repeat lets a single letter pass.
        validator.Regex = "[a-z|A-Z][a-z|A-Z|0-9|_]{0,}"
        validator.ErrorMessage = "字段名称不能为空，且只能为字母开头，可以包含字母、数字、下划线、短横线。"
        Return validator
    End Function

    ''' <summary>
    ''' Makes the second field-name check. The browser calls the column service to ask whether the
    ''' name is already taken, and shows the "field name already in use" message when the check
    ''' fails. It is added after the pattern check in __BuildControl__control2.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control4() As Global.Tordevik.Control.Validator.AjaxClientValidator
        Dim validator As Global.Tordevik.Control.Validator.AjaxClientValidator = New Global.Tordevik.Control.Validator.AjaxClientValidator()
        ' This path is relative to the page URL. From ~/admin/CustomFields/fieldadd.aspx, the
        ' browser resolves it to ~/admin/service/column.asmx/CheckCustomFieldIsExists. Moving the
        ' page to another folder depth changes where the call goes, unless this path moves with
        ' it.
        validator.Url = "../service/column.asmx/CheckCustomFieldIsExists"
        ' Both hooks name client functions by string, so renaming either function in the page
        ' script needs the matching name changed here.
        validator.BeforeAjaxCall = "checkbeforeAjaxCall"
        validator.Callback = "checkfun"
        ' Of all the checks on this page, this is the only one that reaches the server before
        ' submit. The rest set only local rules such as a pattern, bounds or a number type.
        validator.ErrorMessage = "字段名称已被占用"
        Return validator
    End Function

    ''' <summary>
    ''' Fills ValidatorContainer1.Validators with two freshly built validators. The container is
    ''' passed in through its collection, so the validators exist only inside that container and no
    ''' page field keeps them.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control2(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        ' The pattern check is added before the name lookup in the same collection, and the field
        ' name is subject to both.
        Dim stringValidator As Global.Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control3()
        __ctrl.Add(stringValidator)
        Dim ajaxValidator As Global.Tordevik.Control.Validator.AjaxClientValidator = Me.__BuildControl__control4()
        __ctrl.Add(ajaxValidator)
    End Sub

    ''' <summary>
    ''' Builds child 4, placed directly after the field-name tip in the same table cell. ID,
    ''' ContainerId, Description, Nullable and ControlToValidate are all set before
    ''' __BuildControl__control2 fills the Validators collection.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlValidatorContainer1() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer1"
        ' Every container reports to "summary1", the ID given to the ValidatorSummary at the end
        ' of the form. Renaming that control needs every ContainerId changed with it.
        ctrl.ContainerId = "summary1"
        ' Description is a hint string separate from each validator's ErrorMessage. Containers 1,
        ' 2, 3, 6 and 7 set one, while containers 4, 5, 8 and 9 set none.
        ctrl.Description = "字段名称应以字母开头，可以包含字母、数字、下划线、短横线。"
        ' ControlToValidate is matched by server ID, so it has to stay equal to the ID set on
        ' txtFieldName. The other containers follow the same rule for their own boxes.
        ctrl.Nullable = False
        ctrl.ControlToValidate = "txtFieldName"
        Me.__BuildControl__control2(ctrl.Validators)
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds child 5, the box for the field's display title. It is rendered right after resource
    ''' slice 44131, and its only check is the bounded string check in ValidatorContainer2.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtName() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        txtName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtName"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtNameTip() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtNameTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtNameTip"
        Return ctrl
    End Function

    ''' <summary>
    ''' Makes the only check for the display title. Its message says the display name cannot be
    ''' empty, which matches the lower bound of 1. The upper bound of 30 caps it from above.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control6() As Global.Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = New Global.Tordevik.Control.Validator.InputStringClientValidator()
        ' Only this string check carries bounds, 1 to 30. The other string checks set just a
        ' pattern or a message.
        validator.LowerBound = 1
        validator.UpperBound = 30
        validator.ErrorMessage = "显示名称不能为空。"
        Return validator
    End Function

    ''' <summary>
    ''' Adds the single display-title check to ValidatorContainer2's collection. Both this pattern
    ''' of one builder per validator and one filler per collection repeat for every container below.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control5(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control6()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Builds child 7. With Nullable False and the 1-to-30 string check, the display title is
    ''' checked both by the container and by its one validator.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlValidatorContainer2() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer2"
        ctrl.ContainerId = "summary1"
        ctrl.Description = "控件的显示标题"
        ctrl.Nullable = False
        ctrl.ControlToValidate = "txtName"
        Me.__BuildControl__control5(ctrl.Validators)
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds child 8, the tool-tip text box, which sits in the row labelled "工具提示" (tool tip).
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtTool() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        txtTool = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtTool"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtToolTip() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtToolTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtToolTip"
        Return ctrl
    End Function

    ''' <summary>
    ''' Sets nothing but the message "tool tip cannot be empty". With no pattern and no bounds set
    ''' here, anything this check enforces beyond the container's own Nullable False comes from
    ''' InputStringClientValidator's defaults.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control8() As Global.Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = New Global.Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "工具提示不能为空。"
        Return validator
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control7(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control8()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Builds child 10. Unlike the first three containers, it sets Nullable before ID and gives no
    ''' Description. Nothing here shows that the order of these property writes matters.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlValidatorContainer4() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer4 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Nullable = False
        ctrl.ID = "ValidatorContainer4"
        ctrl.ControlToValidate = "txtTool"
        ctrl.ContainerId = "summary1"
        Me.__BuildControl__control7(ctrl.Validators)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control10() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        ' Value "0" is yes (是) and "1" is no (否), the reverse of a 1-means-true reading, so code
        ' reading rdRequired's value has to use this mapping. Yes is preselected, so a new field
        ' starts out as required.
        item.Value = "0"
        item.Selected = True
        item.Text = "是"
        Return item
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control11() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "1"
        item.Text = "否"
        Return item
    End Function

    ''' <summary>
    ''' Adds "是" then "否", so index 0 carries value "0" and index 1 carries value "1". Here the
    ''' selected index and the numeric value happen to agree.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control9(ByVal __ctrl As Global.System.Web.UI.WebControls.ListItemCollection)
        Dim yesItem As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control10()
        __ctrl.Add(yesItem)
        Dim noItem As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control11()
        __ctrl.Add(noItem)
    End Sub

    ''' <summary>
    ''' Builds child 11, alone in the "是否必填" (required) row. Horizontal with Flow lays the two radio
    ''' buttons side by side without a table. No validator container watches this list, and a
    ''' selection is present from the start because "是" is preselected.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlrdRequired() As Global.System.Web.UI.WebControls.RadioButtonList
        Dim ctrl As Global.System.Web.UI.WebControls.RadioButtonList = New Global.System.Web.UI.WebControls.RadioButtonList()
        rdRequired = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "rdRequired"
        ctrl.RepeatDirection = Global.System.Web.UI.WebControls.RepeatDirection.Horizontal
        ctrl.RepeatLayout = Global.System.Web.UI.WebControls.RepeatLayout.Flow
        Me.__BuildControl__control9(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds child 12, the order box in the "排序序号" (order) row. Container3's description says only
    ''' digits are allowed and that a larger number places the field further down.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtOrder() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        txtOrder = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtOrder"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtOrderTip() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtOrderTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtOrderTip"
        Return ctrl
    End Function

    ''' <summary>
    ''' Makes the number check for the order box. It sets only a message, "order number should be
    ''' numeric", and leaves every range at its default.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control13() As Global.Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = New Global.Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "排序序号应为数字。"
        Return validator
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control12(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = Me.__BuildControl__control13()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Builds child 14. Like ValidatorContainer9, it never sets Nullable, so the txtOrder check
    ''' uses the container's default. ValidatorContainer1 and ValidatorContainer2 set Nullable to
    ''' False explicitly.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlValidatorContainer3() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer3 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer3"
        ctrl.ContainerId = "summary1"
        ctrl.Description = "只能输入数字，序号越大，控件显示的位置越靠后"
        ctrl.ControlToValidate = "txtOrder"
        Me.__BuildControl__control12(ctrl.Validators)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control15() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        ' The values are the .NET type names String, Int32, DateTime and Decimal, and they are
        ' what the page posts back; the Chinese text is display only. No item is marked selected,
        ' so the list opens on String.
        item.Value = "String"
        item.Text = "字符型"
        Return item
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control16() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "Int32"
        item.Text = "整数"
        Return item
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control17() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "DateTime"
        item.Text = "日期型"
        Return item
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control18() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "Decimal"
        item.Text = "小数型"
        Return item
    End Function

    ''' <summary>
    ''' Adds the four data-type items in the order String, Int32, DateTime, Decimal. Index 0 is
    ''' String, which is what an untouched list posts.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control14(ByVal __ctrl As Global.System.Web.UI.WebControls.ListItemCollection)
        Dim stringItem As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control15()
        __ctrl.Add(stringItem)
        Dim int32Item As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control16()
        __ctrl.Add(int32Item)
        Dim dateTimeItem As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control17()
        __ctrl.Add(dateTimeItem)
        Dim decimalItem As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control18()
        __ctrl.Add(decimalItem)
    End Sub

    ''' <summary>
    ''' Builds child 15 in the "数据类型" (data type) row. It has no onchange handler and no validator
    ''' container, unlike dplControl, which follows it with the same 135-pixel width.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldplDataType() As Global.System.Web.UI.WebControls.DropDownList
        Dim ctrl As Global.System.Web.UI.WebControls.DropDownList = New Global.System.Web.UI.WebControls.DropDownList()
        dplDataType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dplDataType"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(135.0, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Me.__BuildControl__control14(ctrl.Items)
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control20() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        ' The placeholder has an empty value and starts selected, so dplControl posts an empty
        ' string until a real control type is picked. Its container sets Nullable False, and its
        ' message asks for a control to be chosen.
        item.Value = ""
        item.Selected = True
        item.Text = "请选择控件"
        Return item
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control21() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "SingleLineText"
        item.Text = "文本输入框(单行)"
        Return item
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control22() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "MultiLineText"
        item.Text = "文本输入框(多行)"
        Return item
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control23() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "PassWordText"
        item.Text = "密码框"
        Return item
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control24() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "CheckBox"
        item.Text = "复选框"
        Return item
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control25() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "CheckBoxList"
        item.Text = "复选框列表"
        Return item
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control26() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "RadioBoxList"
        item.Text = "单选列表"
        Return item
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control27() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "DropDownList"
        item.Text = "下拉列表"
        Return item
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control28() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "ListBox"
        item.Text = "下拉列表(多选)"
        Return item
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control29() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "DateSelectBox"
        item.Text = "日期控件"
        Return item
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control30() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "TimeSelectBox"
        item.Text = "日期时间控件"
        Return item
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control31() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "EditorControl"
        item.Text = "文本编辑器"
        Return item
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control32() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "UploadFile"
        item.Text = "文件上传控件"
        Return item
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control33() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "UploadSelectFile"
        item.Text = "文件上传选择控件"
        Return item
    End Function

    ''' <summary>
    ''' Adds 14 items: the empty placeholder at index 0, then 13 control kinds from SingleLineText
    ''' to UploadSelectFile. Their Value strings are what the page posts. Renaming one means
    ''' changing every reader of dplControl's value, both client and server side.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control19(ByVal __ctrl As Global.System.Web.UI.WebControls.ListItemCollection)
        Dim noneItem As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control20()
        __ctrl.Add(noneItem)
        Dim singleLineItem As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control21()
        __ctrl.Add(singleLineItem)
        Dim multiLineItem As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control22()
        __ctrl.Add(multiLineItem)
        Dim passwordItem As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control23()
        __ctrl.Add(passwordItem)
        Dim checkBoxItem As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control24()
        __ctrl.Add(checkBoxItem)
        Dim checkBoxListItem As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control25()
        __ctrl.Add(checkBoxListItem)
        Dim radioListItem As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control26()
        __ctrl.Add(radioListItem)
        Dim dropDownItem As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control27()
        __ctrl.Add(dropDownItem)
        Dim listBoxItem As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control28()
        __ctrl.Add(listBoxItem)
        Dim dateItem As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control29()
        __ctrl.Add(dateItem)
        Dim timeItem As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control30()
        __ctrl.Add(timeItem)
        Dim editorItem As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control31()
        __ctrl.Add(editorItem)
        Dim uploadItem As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control32()
        __ctrl.Add(uploadItem)
        Dim uploadSelectItem As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control33()
        __ctrl.Add(uploadSelectItem)
    End Sub

    ''' <summary>
    ''' Builds child 16, the control-kind list. The same list's ClientID is written near the end of
    ''' __RenderContent2, just after resource slice 47384.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldplControl() As Global.System.Web.UI.WebControls.DropDownList
        Dim ctrl As Global.System.Web.UI.WebControls.DropDownList = New Global.System.Web.UI.WebControls.DropDownList()
        dplControl = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dplControl"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(135.0, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ' The same client function runs here on change and on the btnSet click. The spelling
        ' "slectControl" must match the function defined in the page script.
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onchange", "slectControl()")
        Me.__BuildControl__control19(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds child 17, the tip span beside the control-kind list. It is followed by
    ''' ValidatorContainer5 in the same cell.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldplControlTip() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("span")
        dplControlTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "dplControlTip"
        Return ctrl
    End Function

    ''' <summary>
    ''' Makes the check for the control-kind list, whose message asks for a field control to be
    ''' chosen. It sets no pattern, so the container's Nullable False is what rules out the empty
    ''' placeholder value.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control35() As Global.Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = New Global.Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "请选择字段控件。"
        Return validator
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control34(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control35()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Builds child 18, the last item in the cell that holds dplControl. It has no Description, so
    ''' only the validator's message describes the rule.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlValidatorContainer5() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer5 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer5"
        ctrl.Nullable = False
        ctrl.ControlToValidate = "dplControl"
        ctrl.ContainerId = "summary1"
        Me.__BuildControl__control34(ctrl.Validators)
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds child 19, the size box. It sits in the FieldSize row, which starts hidden.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtSize() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        txtSize = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtSize"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtSizeTip() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtSizeTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtSizeTip"
        Return ctrl
    End Function

    ''' <summary>
    ''' Makes the number check for txtSize, with the message "field size should be numeric".
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control37() As Global.Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = New Global.Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "字段大小应为数字。"
        Return validator
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control36(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = Me.__BuildControl__control37()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Builds child 21. Because Nullable is True, a size box left empty while its row is hidden is
    ''' not required. The number check covers whatever is typed.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlValidatorContainer6() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer6 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' Nullable is True here and for txtNum, and False for txtTool, dplControl and txtWidth.
        ' The container for txtHeight leaves it at its default.
        ctrl.Nullable = True
        ctrl.ID = "ValidatorContainer6"
        ctrl.Description = "字段大小，只能是数字"
        ctrl.ControlToValidate = "txtSize"
        ctrl.ContainerId = "summary1"
        Me.__BuildControl__control36(ctrl.Validators)
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds child 22, the plain default-value box that opens the defaultValue row. No validator
    ''' container watches it, so its text is not checked on the client.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtDefaultValue() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        txtDefaultValue = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtDefaultValue"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control39() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "0"
        ' Value "0" is horizontal and "1" is vertical. Neither item is preselected, so the list
        ' opens on horizontal.
        item.Text = "水平"
        Return item
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control40() As Global.System.Web.UI.WebControls.ListItem
        Dim item As Global.System.Web.UI.WebControls.ListItem = New Global.System.Web.UI.WebControls.ListItem()
        item.Value = "1"
        item.Text = "垂直"
        Return item
    End Function

    ''' <summary>
    ''' Adds "水平" (horizontal) at index 0 and "垂直" (vertical) at index 1.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control38(ByVal __ctrl As Global.System.Web.UI.WebControls.ListItemCollection)
        Dim horizontalItem As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control39()
        __ctrl.Add(horizontalItem)
        Dim verticalItem As Global.System.Web.UI.WebControls.ListItem = Me.__BuildControl__control40()
        __ctrl.Add(verticalItem)
    End Sub

    ''' <summary>
    ''' Builds child 23, written right after resource slice 45070. Unlike dplDataType and
    ''' dplControl, it sets no width.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControldplDirectory() As Global.System.Web.UI.WebControls.DropDownList
        Dim ctrl As Global.System.Web.UI.WebControls.DropDownList = New Global.System.Web.UI.WebControls.DropDownList()
        dplDirectory = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "dplDirectory"
        Me.__BuildControl__control38(ctrl.Items)
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds child 24, the box for the number of options. It is rendered just before btnSet in the
    ''' same cell.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtNum() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        txtNum = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtNum"
        ' txtNum, txtWidth and txtHeight start at "0" rather than empty, so their number checks
        ' see a value even when left untouched.
        ctrl.Text = "0"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds child 25. This is a standard ASP.NET Button, so a click posts the form and raises
    ''' Click on the server, which runs MyBase.btnSet_Click after the client call to slectControl.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnSet() As Global.System.Web.UI.WebControls.Button
        Dim ctrl As Global.System.Web.UI.WebControls.Button = New Global.System.Web.UI.WebControls.Button()
        btnSet = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSet"
        ' "设 置" reads "set". The space between the two characters is part of the caption.
        ctrl.Text = "设 置"
        ' The client call runs before the postback and has no "return" in front of it, so its
        ' return value does not cancel the post and btnSet_Click still runs.
        ctrl.OnClientClick = "slectControl();"
        ' Removing first keeps exactly one subscription even if this runs again on the same
        ' button. RemoveHandler on a handler that was never added does nothing.
        RemoveHandler ctrl.Click, AddressOf MyBase.btnSet_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnSet_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds child 26, the tip span that follows btnSet.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtNumTip() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtNumTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtNumTip"
        Return ctrl
    End Function

    ''' <summary>
    ''' Makes the number check for the option count, with the message "number of options should be
    ''' numeric".
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control42() As Global.Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = New Global.Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "设置选项数目应为数字。"
        Return validator
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control41(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = Me.__BuildControl__control42()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Builds child 27. Nullable True lets txtNum be empty, but txtNum starts at "0", so an
    ''' untouched box still carries a number.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlValidatorContainer7() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer7 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.Nullable = True
        ctrl.ID = "ValidatorContainer7"
        ctrl.Description = "选项数目,只能是数字。"
        ctrl.ControlToValidate = "txtNum"
        ctrl.ContainerId = "summary1"
        Me.__BuildControl__control41(ctrl.Validators)
        Return ctrl
    End Function

    ''' <summary>
    ''' The header template writes only the opening of a 99%-wide, centred table with class "tab1".
    ''' The footer in __BuildControl__control47 supplies the matching close.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control43(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                            <table cellpadding=""0"" cellspacing=""0"" width=""99%"" border=""0"" align=""center"" class=""tab1"">" & vbCrLf & "                        "))
    End Sub

    ''' <summary>
    ''' Runs once for each repeater item through __BuildControl__control44, so each row receives its
    ''' own new TextBox named "txtValue".
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control45() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ' No page field receives this box, because one copy exists per repeater row.
        ctrl.ID = "txtValue"
        Return ctrl
    End Function

    ''' <summary>
    ''' Also runs once per item and gives each row its own "txtTitle" box. It is rendered after the
    ''' second resource slice of the row.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control46() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtTitle"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control44(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        ' Each row gets its own txtValue and txtTitle boxes. The repeater is a naming container,
        ' so the same server IDs yield distinct client ids per row, and the boxes are reached per
        ' item with FindControl.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(42849, 273, False))
        Dim valueBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControl__control45()
        parser.AddParsedSubObject(valueBox)
        ' Each row's two resource slices are adjacent: 42849 + 273 = 43122 and 43122 + 337 =
        ' 43459. That last offset is exactly where the first slice of __RenderContent2 begins.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(43122, 337, False))
        Dim titleBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControl__control46()
        parser.AddParsedSubObject(titleBox)
        ' The option title tip is plain markup and is written once for every row.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("<span id=""txtTitleTip"" class=""msgNone"">选项显示名称</span>" & vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        "))
    End Sub

    ''' <summary>
    ''' Writes only the closing tag of the options table opened by the header template.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control47(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                            </table>" & vbCrLf & "                        "))
    End Sub

    ''' <summary>
    ''' Builds child 28. A Repeater creates its header, rows and footer only after DataBind or when
    ''' restoring from view state on postback, so until the base class binds it, the dataRows cell
    ''' stays empty.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlrowsList() As Global.System.Web.UI.WebControls.Repeater
        Dim ctrl As Global.System.Web.UI.WebControls.Repeater = New Global.System.Web.UI.WebControls.Repeater()
        rowsList = ctrl
        ctrl.TemplateControl = Me
        ' The header opens the options table and the footer closes it, so the two must stay
        ' paired. Each data item adds one table row between them. The item template runs again for
        ' every item, which is why the per-row boxes are not stored in page fields.
        ctrl.HeaderTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control43))
        ctrl.ItemTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control44))
        ctrl.FooterTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControl__control47))
        ctrl.ID = "rowsList"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds child 29, the width box. It starts at "0" and is followed by the literal "px " in the
    ''' widthTD row.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtWidth() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        txtWidth = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtWidth"
        ctrl.Text = "0"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds child 30, the width tip span, written after the "px " text.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtWidthTip() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtWidthTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtWidthTip"
        Return ctrl
    End Function

    ''' <summary>
    ''' Makes the number check for txtWidth, with the message "width should be numeric".
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control49() As Global.Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = New Global.Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "宽度应为数字。"
        Return validator
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control48(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = Me.__BuildControl__control49()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Builds child 31. With Nullable False, an empty width fails, but the starting text "0" keeps
    ''' an untouched box valid.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlValidatorContainer8() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer8 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer8"
        ctrl.ControlToValidate = "txtWidth"
        ctrl.Nullable = False
        ctrl.ContainerId = "summary1"
        Me.__BuildControl__control48(ctrl.Validators)
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds child 32, the height box in the heightTD row. Like txtWidth, it starts at "0".
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtHeight() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        txtHeight = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtHeight"
        ctrl.Text = "0"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtHeightTip() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim ctrl As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("span")
        txtHeightTip = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtHeightTip"
        Return ctrl
    End Function

    ''' <summary>
    ''' Makes the number check for txtHeight, with the message "height should be numeric".
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control51() As Global.Tordevik.Control.Validator.InputNumberClientValidator
        Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = New Global.Tordevik.Control.Validator.InputNumberClientValidator()
        validator.ErrorMessage = "高度应为数字。"
        Return validator
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control50(ByVal __ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Global.Tordevik.Control.Validator.InputNumberClientValidator = Me.__BuildControl__control51()
        __ctrl.Add(validator)
    End Sub

    ''' <summary>
    ''' Builds child 34. It sets neither Nullable nor Description, so both stay at the container's
    ''' defaults.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlValidatorContainer9() As Global.Tordevik.Control.Validator.ValidatorContainer
        Dim ctrl As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer9 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "ValidatorContainer9"
        ctrl.ControlToValidate = "txtHeight"
        ctrl.ContainerId = "summary1"
        Me.__BuildControl__control50(ctrl.Validators)
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds child 35, the first control in the fileUrl row, 200 pixels wide. No validator
    ''' container watches it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtUrl() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        txtUrl = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtUrl"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(200.0, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds child 36. MultiLine mode renders a textarea, here fixed at 70 by 300 pixels, and no
    ''' validator is attached to it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtMultiLine() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        txtMultiLine = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtMultiLine"
        ctrl.TextMode = Global.System.Web.UI.WebControls.TextBoxMode.MultiLine
        ctrl.Height = New Global.System.Web.UI.WebControls.Unit(70.0, Global.System.Web.UI.WebControls.UnitType.Pixel)
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(300.0, Global.System.Web.UI.WebControls.UnitType.Pixel)
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds child 37. The focus handler calls WdatePicker by name, so the script that defines
    ''' WdatePicker has to be on the rendered page, or focusing the box raises a script error and no
    ''' picker opens.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtDateDefaultValue() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        txtDateDefaultValue = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtDateDefaultValue"
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Wdate")
        ' The picker opens from the focus handler with readOnly true and no clear button. The
        ' Wdate class is set alongside it.
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onFocus", "WdatePicker({isShowClear:false,readOnly:true})")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds child 38, the date-and-time default box. It is 170 pixels wide and uses the same
    ''' "Wdate" class and picker as txtDateDefaultValue.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtTimeDefautValue() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        txtTimeDefautValue = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtTimeDefautValue"
        ctrl.Width = New Global.System.Web.UI.WebControls.Unit(170.0, Global.System.Web.UI.WebControls.UnitType.Pixel)
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "Wdate")
        ' This uses the same picker with the format yyyy-MM-dd HH:mm:ss, a 24-hour clock down to
        ' seconds. Any parsing of this default value has to accept that layout.
        CType(ctrl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onFocus", "WdatePicker({isShowClear:false,readOnly:true,dateFmt:'yyyy-MM-dd HH:mm:ss'})")
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds child 39, the default-password box, rendered after resource slice 46305.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtPwd() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        txtPwd = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPwd"
        ' A password-mode TextBox does not write its Text back into the page. A value set on the
        ' server, or entered before a postback that failed, is not shown again.
        ctrl.TextMode = Global.System.Web.UI.WebControls.TextBoxMode.Password
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds child 40, rendered after resource slice 46580, just before the chkValue row opens.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtChkTitle() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        txtChkTitle = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtChkTitle"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds child 41, the first control in the chkValue row, labelled "选项值" (option value).
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControltxtChkValue() As Global.System.Web.UI.WebControls.TextBox
        Dim ctrl As Global.System.Web.UI.WebControls.TextBox = New Global.System.Web.UI.WebControls.TextBox()
        txtChkValue = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtChkValue"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds child 42, rendered after resource slice 47117 in the same row as txtChkValue. A
    ''' CheckBox with no Text renders only its input box.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlcheckBox() As Global.System.Web.UI.WebControls.CheckBox
        Dim ctrl As Global.System.Web.UI.WebControls.CheckBox = New Global.System.Web.UI.WebControls.CheckBox()
        checkBox = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "checkBox"
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds child 43, the submit button, captioned "提 交" (submit). It is a control from the
    ''' Tordevik library rather than the standard Button used for btnSet.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnOk() As Global.Tordevik.Control.Button
        Dim ctrl As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
        btnOk = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnOk"
        ' Only btnOk turns on client checking. btnBack leaves EnableClientValidate at its default,
        ' and btnSet is a plain Button without that property.
        ctrl.EnableClientValidate = True
        ctrl.Text = "提 交"
        ' As with btnSet, removing the handler before adding it leaves one subscription to
        ' MyBase.btnOk_Click even if the builder runs again on this button.
        RemoveHandler ctrl.Click, AddressOf MyBase.btnOk_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnOk_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds child 44, the back button, captioned "返 回" (back), wired to MyBase.btnBack_Click the
    ''' same way.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtnBack() As Global.Tordevik.Control.Button
        Dim ctrl As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
        btnBack = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnBack"
        ctrl.Text = "返 回"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnBack_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnBack_Click
        Return ctrl
    End Function

    ''' <summary>
    ''' Builds child 45, the summary that every container names through ContainerId. It renders
    ''' after the form table closes, so messages appear below the buttons.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlsummary1() As Global.Tordevik.Control.Validator.ValidatorSummary
        Dim ctrl As Global.Tordevik.Control.Validator.ValidatorSummary = New Global.Tordevik.Control.Validator.ValidatorSummary()
        summary1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "summary1"
        Return ctrl
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlContent2(ByVal __ctrl As Global.System.Web.UI.Control)
        ' Children are added in the exact order in which __RenderContent2 reads them back by
        ' index. Each builder also stores its control in the base-class field of the same name
        ' before configuring it.
        Dim classNameLiteral As Global.System.Web.UI.WebControls.Literal = Me.__BuildControllblClassName()
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(classNameLiteral)
        Dim classIdField As Global.System.Web.UI.WebControls.HiddenField = Me.__BuildControlhiddenClassId()
        parser.AddParsedSubObject(classIdField)
        Dim fieldNameBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtFieldName()
        parser.AddParsedSubObject(fieldNameBox)
        Dim fieldNameTip As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtFieldNameTip()
        parser.AddParsedSubObject(fieldNameTip)
        Dim fieldNameValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer1()
        parser.AddParsedSubObject(fieldNameValidator)
        Dim nameBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtName()
        parser.AddParsedSubObject(nameBox)
        Dim nameTip As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtNameTip()
        parser.AddParsedSubObject(nameTip)
        Dim nameValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer2()
        parser.AddParsedSubObject(nameValidator)
        Dim toolBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtTool()
        parser.AddParsedSubObject(toolBox)
        Dim toolTipSpan As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtToolTip()
        parser.AddParsedSubObject(toolTipSpan)
        Dim toolValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer4()
        parser.AddParsedSubObject(toolValidator)
        Dim requiredList As Global.System.Web.UI.WebControls.RadioButtonList = Me.__BuildControlrdRequired()
        parser.AddParsedSubObject(requiredList)
        Dim orderBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtOrder()
        parser.AddParsedSubObject(orderBox)
        Dim orderTip As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtOrderTip()
        parser.AddParsedSubObject(orderTip)
        Dim orderValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer3()
        parser.AddParsedSubObject(orderValidator)
        Dim dataTypeList As Global.System.Web.UI.WebControls.DropDownList = Me.__BuildControldplDataType()
        parser.AddParsedSubObject(dataTypeList)
        Dim controlList As Global.System.Web.UI.WebControls.DropDownList = Me.__BuildControldplControl()
        parser.AddParsedSubObject(controlList)
        Dim controlTip As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControldplControlTip()
        parser.AddParsedSubObject(controlTip)
        Dim controlValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer5()
        parser.AddParsedSubObject(controlValidator)
        Dim sizeBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtSize()
        parser.AddParsedSubObject(sizeBox)
        Dim sizeTip As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtSizeTip()
        parser.AddParsedSubObject(sizeTip)
        Dim sizeValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer6()
        parser.AddParsedSubObject(sizeValidator)
        Dim defaultValueBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtDefaultValue()
        parser.AddParsedSubObject(defaultValueBox)
        Dim directoryList As Global.System.Web.UI.WebControls.DropDownList = Me.__BuildControldplDirectory()
        parser.AddParsedSubObject(directoryList)
        Dim numBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtNum()
        parser.AddParsedSubObject(numBox)
        ' btnSet is added between txtNum and txtNumTip. That order puts the button inside the same
        ' cell as the option-count box in __RenderContent2.
        Dim setButton As Global.System.Web.UI.WebControls.Button = Me.__BuildControlbtnSet()
        parser.AddParsedSubObject(setButton)
        Dim numTip As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtNumTip()
        parser.AddParsedSubObject(numTip)
        Dim numValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer7()
        parser.AddParsedSubObject(numValidator)
        ' The repeater is child 28, after ValidatorContainer7. In __RenderContent2 it is the only
        ' control in the dataRows row.
        Dim rowsRepeater As Global.System.Web.UI.WebControls.Repeater = Me.__BuildControlrowsList()
        parser.AddParsedSubObject(rowsRepeater)
        Dim widthBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtWidth()
        parser.AddParsedSubObject(widthBox)
        Dim widthTip As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtWidthTip()
        parser.AddParsedSubObject(widthTip)
        Dim widthValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer8()
        parser.AddParsedSubObject(widthValidator)
        Dim heightBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtHeight()
        parser.AddParsedSubObject(heightBox)
        Dim heightTip As Global.System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtHeightTip()
        parser.AddParsedSubObject(heightTip)
        Dim heightValidator As Global.Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer9()
        parser.AddParsedSubObject(heightValidator)
        Dim urlBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtUrl()
        parser.AddParsedSubObject(urlBox)
        Dim multiLineBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtMultiLine()
        parser.AddParsedSubObject(multiLineBox)
        Dim dateDefaultBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtDateDefaultValue()
        parser.AddParsedSubObject(dateDefaultBox)
        Dim timeDefaultBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtTimeDefautValue()
        parser.AddParsedSubObject(timeDefaultBox)
        Dim pwdBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtPwd()
        parser.AddParsedSubObject(pwdBox)
        Dim chkTitleBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtChkTitle()
        parser.AddParsedSubObject(chkTitleBox)
        Dim chkValueBox As Global.System.Web.UI.WebControls.TextBox = Me.__BuildControltxtChkValue()
        parser.AddParsedSubObject(chkValueBox)
        Dim checkBoxCtrl As Global.System.Web.UI.WebControls.CheckBox = Me.__BuildControlcheckBox()
        parser.AddParsedSubObject(checkBoxCtrl)
        Dim okButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnOk()
        parser.AddParsedSubObject(okButton)
        Dim backButton As Global.Tordevik.Control.Button = Me.__BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsummary1()
        parser.AddParsedSubObject(summary)
        ' Rendering of this region is handed to __RenderContent2 rather than letting the children
        ' render one after another. That is why the fixed markup and the indices there must match
        ' the order of the additions above.
        __ctrl.SetRenderMethodDelegate(New Global.System.Web.UI.RenderMethod(AddressOf Me.__RenderContent2))
    End Sub

    ''' <summary>
    ''' Writes the "content" region by interleaving fixed markup with the 46 children added in
    ''' __BuildControlContent2. Each Controls(n) index is the position at which that child was added
    ''' there, for example 0 lblClassName, 2 txtFieldName, 16 dplControl, 28 rowsList, 43 btnOk and
    ''' 45 summary1. Adding, removing or reordering a child there shifts every later index here.
    ''' Both methods have to change together, or the wrong control lands in each table cell.
    ''' </summary>
    Private Sub __RenderContent2(ByVal __w As Global.System.Web.UI.HtmlTextWriter, ByVal parameterContainer As Global.System.Web.UI.Control)
        ' Resource blocks are slices of the page's string resource, which is read once in New and
        ' attached in FrameworkInitialize. The slices run back to back: 43459 + 306 = 43765, the
        ' offset of the next block, and so on up to 48407 + 2715 = 51122. An offset or length that
        ' no longer matches the resource writes a cut or shifted piece of markup. The last
        ' argument is True only for the two blocks that are followed by or end the client script,
        ' which marks them as ASCII only; all other blocks pass False.
        MyBase.WriteUTF8ResourceString(__w, 43459, 306, False)
        ' Children 0 and 1 share the first cell: the class-name text, and then the hidden class
        ' id, which shows nothing.
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        ' The row labels, here "字段名称" (field name), are written inline rather than from the
        ' resource. Editing a label here changes the output without touching any offset.
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    字段名称" & vbCrLf &
                  "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(4).RenderControl(__w)
        ' This block opens client script that needs the rendered id of the field-name box. The id
        ' is written right after it through ClientID rather than spelled in the markup, because
        ' the box sits inside the master page's content area and its rendered id can differ from
        ' the server ID "txtFieldName".
        MyBase.WriteUTF8ResourceString(__w, 43765, 366, True)
        __w.Write(txtFieldName.ClientID)
        ' This literal begins with a closing quote, so the ClientID written just before it lands
        ' inside a quoted string. It then reads the box's value, trims it, and opens a second $get
        ' call whose id follows.
        __w.Write(""").value.trim();" & vbCrLf & "                            var classId = $get(""")
        ' The class id field is looked up the same way with $get, the ASP.NET AJAX lookup by
        ' element id. The script then holds both the trimmed field name and the class id.
        __w.Write(hiddenClassId.ClientID)
        ' 44131 = 43765 + 366, directly after the slice that opened the script. This slice carries
        ' everything between the class-id lookup and the display-title box at index 5.
        MyBase.WriteUTF8ResourceString(__w, 44131, 623, False)
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(7).RenderControl(__w)
        ' The tool-tip row holds children 8, 9 and 10: box, tip span and container.
        __w.Write("                    " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    工具提示" & vbCrLf &
                  "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(8).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(9).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(10).RenderControl(__w)
        ' The "是否必填" (required) row holds only the radio list at index 11.
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    是否必填" & vbCrLf &
                  "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(11).RenderControl(__w)
        ' The "排序序号" (order) row holds children 12 to 14.
        __w.Write(vbCrLf & "                    " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    排序序号" & vbCrLf &
                  "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(12).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(13).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(14).RenderControl(__w)
        ' The "数据类型" (data type) row opens here. The markup that separates dplDataType from
        ' dplControl comes from resource slice 44754, not from an inline string.
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    数据类型" & vbCrLf &
                  "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(15).RenderControl(__w)
        ' 44754 = 44131 + 623, and 44754 + 316 = 45070, the offset used for the next slice.
        MyBase.WriteUTF8ResourceString(__w, 44754, 316, False)
        parameterContainer.Controls(16).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(17).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(18).RenderControl(__w)
        ' The rows with fixed ids, such as FieldSize, defaultValue, dataRows, widthTD, heightTD,
        ' fileUrl and chkValue, start with display none. Their ids are plain HTML rather than
        ' server IDs, so client script finds them by exactly these strings.
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr id=""FieldSize"" style=""display: none"">" & vbCrLf &
                  "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    字段大小" & vbCrLf &
                  "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' The FieldSize row holds the size box, its tip and ValidatorContainer6.
        parameterContainer.Controls(19).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(20).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(21).RenderControl(__w)
        ' The defaultValue row starts with the plain default box at index 22. The two slices that
        ' follow it, 45070 + 380 = 45450 and 45450 + 285 = 45735, sit before dplDirectory and
        ' before txtNum.
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr id=""defaultValue"" style=""display: none"">" & vbCrLf &
                  "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    默认值" & vbCrLf &
                  "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(22).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 45070, 380, False)
        parameterContainer.Controls(23).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 45450, 285, False)
        ' txtNum, btnSet, txtNumTip and ValidatorContainer7 are separated only by line breaks and
        ' spaces, so they render together in one cell.
        parameterContainer.Controls(24).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(25).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(26).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(27).RenderControl(__w)
        ' The dataRows cell spans three columns and holds the repeater. The repeater's own "tab1"
        ' table is therefore nested inside this cell.
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr id=""dataRows"" style=""display: none"">" & vbCrLf &
                  "                <td colspan=""3"">" & vbCrLf & "                    ")
        ' Renders the header, the rows created by the last binding and the footer, or nothing if
        ' the repeater has no items.
        parameterContainer.Controls(28).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr id=""widthTD"" style=""display: none"">" & vbCrLf &
                  "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    宽度" & vbCrLf &
                  "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(29).RenderControl(__w)
        ' Width and height are entered in pixels. The unit is written next to the box as text
        ' only.
        __w.Write("px ")
        parameterContainer.Controls(30).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(31).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr id=""heightTD"" style=""display: none"">" & vbCrLf &
                  "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    高度" & vbCrLf &
                  "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' The height row follows the same layout as the width row: box, "px ", tip and container
        ' at indices 32 to 34.
        parameterContainer.Controls(32).RenderControl(__w)
        __w.Write("px ")
        parameterContainer.Controls(33).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(34).RenderControl(__w)
        ' The fileUrl row reuses the label "默认值" (default value), the same label as the
        ' defaultValue row.
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr id=""fileUrl"" style=""display: none"">" & vbCrLf &
                  "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    默认值" & vbCrLf &
                  "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(35).RenderControl(__w)
        ' Five slices run back to back between children 35 and 40: 45735 + 285 = 46020, + 285 =
        ' 46305, + 275 = 46580, + 267 = 46847, + 270 = 47117.
        MyBase.WriteUTF8ResourceString(__w, 45735, 285, False)
        parameterContainer.Controls(36).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 46020, 285, False)
        parameterContainer.Controls(37).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 46305, 275, False)
        parameterContainer.Controls(38).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 46580, 267, False)
        parameterContainer.Controls(39).RenderControl(__w)
        MyBase.WriteUTF8ResourceString(__w, 46847, 270, False)
        parameterContainer.Controls(40).RenderControl(__w)
        ' The chkValue row is labelled "选项值" (option value) and starts with txtChkValue at index
        ' 41.
        __w.Write(" " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr id=""chkValue"" style=""display: none;"">" & vbCrLf &
                  "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    选项值" & vbCrLf &
                  "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(41).RenderControl(__w)
        ' 47117 + 267 = 47384, the slice right after summary1, so the chain continues unbroken
        ' past the checkbox.
        MyBase.WriteUTF8ResourceString(__w, 47117, 267, False)
        parameterContainer.Controls(42).RenderControl(__w)
        ' After the checkbox, the row closes with an extra empty cell. A centred two-column row
        ' then opens for the two buttons.
        __w.Write(" " & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                </td>" & vbCrLf &
                  "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"" align=""center"">" & vbCrLf & "                    ")
        ' btnOk and btnBack are separated by a non-breaking space in the same centred cell.
        parameterContainer.Controls(43).RenderControl(__w)
        __w.Write(vbCrLf & "                    &nbsp;" & vbCrLf & "                    ")
        parameterContainer.Controls(44).RenderControl(__w)
        ' This closes the form table and its enclosing div. summary1 is rendered outside both.
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf & "    ")
        parameterContainer.Controls(45).RenderControl(__w)
        ' 47384 + 1023 = 48407, the offset of the final slice, written after dplControl's
        ' ClientID.
        MyBase.WriteUTF8ResourceString(__w, 47384, 1023, False)
        ' dplControl is also addressed by its rendered id, so renaming the server control is
        ' picked up here through ClientID without touching the resource text around it.
        __w.Write(dplControl.ClientID)
        MyBase.WriteUTF8ResourceString(__w, 48407, 2715, True)
    End Sub

    ''' <summary>
    ''' Sets up the page itself. The two content templates are only registered here; the master page
    ''' later instantiates them into its placeholders, and that is when the __BuildControlContent
    ''' methods run and fill the base-class fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControlTree(ByVal __ctrl As admin_customfields_fieldadd_aspx)
        ' This path resolves from the page folder, so "../form.master" is ~/admin/form.master, the
        ' same file listed as a dependency in New.
        __ctrl.MasterPageFile = "../form.master"
        ' "无标题页" reads "untitled page". This is only the starting value of the page title.
        __ctrl.Title = "无标题页"
        ' InitializeCulture runs before the content templates are registered and before any
        ' control exists, so culture settings are in place when controls are later built and
        ' rendered.
        Me.InitializeCulture()
        ' The names "navigator" and "content" must match ContentPlaceHolder IDs in the master
        ' page, because the framework rejects content aimed at a placeholder it cannot find.
        MyBase.AddContentTemplate("navigator", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        MyBase.AddContentTemplate("content", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        ' The page's own top-level children are only these two line-break literals. A page that
        ' uses a master page may hold nothing but content regions and such whitespace outside
        ' them.
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' The resource pointer is attached before the control tree is built and before anything
        ' renders. Both the resource-based literals in the repeater rows and the render method
        ' read from it by offset.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        ' Dependencies are attached after the tree is built, from the shared list made once in
        ' New.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function GetTypeHashCode() As Integer
        ' The framework reads this fixed value as the hash code of this page type.
        Return 240439211
    End Function

    ''' <summary>
    ''' The IHttpHandler entry point for each request. The base Page.ProcessRequest runs the page
    ''' life cycle, which calls FrameworkInitialize above before any page events are raised.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
