' Builds and renders an admin form for editing a site's settings: name, domain, relative and
' physical paths, home page file and viewing mode, template paths, and the save directories and
' default file names for column and special-topic pages. The constructor loads shared state once
' per type. FrameworkInitialize then points the page at its string resource, attaches the master
' page and registers two content templates. Their builder methods create each control, assign it
' to its base-class field and add it to the content container in a fixed order. __RenderContent2
' later writes static HTML around those controls by position, so the add order and the render
' indexes must stay in step; saving and going back run the base class's btnSave_Click and
' btnBack_Click.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Tordevik.Web.Manage

Namespace Global.ASP
''' <summary>
''' The page class served for ~/admin/Site/updatesite.aspx. It fills the fields declared in
''' Site.updatesite and wires that class's click handlers, and IRequiresSessionState gives its
''' requests read-write session access.
''' </summary>
Public Class admin_site_updatesite_aspx
   Inherits Site.updatesite
   Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Set after the first constructor run so that the resource read and dependency wrapping happen
    ''' once per type rather than once per request. All instances share these three Shared fields.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds long stretches of static markup. FrameworkInitialize hands it to the base class, and
    ''' the WriteUTF8ResourceString calls in __RenderContent2 copy slices out of it.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped form of the four files this page depends on, re-attached to every instance in
    ''' FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Set on every instance, before the Shared check, so each page knows its own path even
        ' when initialization is skipped. Relative paths such as ../form.master resolve against
        ' ~/admin/Site/.
        MyBase.AppRelativeVirtualPath = "~/admin/Site/updatesite.aspx"
        ' Only the first instance of the type loads the resource and the dependencies; later
        ' instances reuse the Shared values as they stand.
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' VB array bounds are inclusive, so New String(3) holds four slots, indexes 0 to 3,
            ' one per dependency below.
            Dim dependencies As String() = New String(3) {}
            dependencies(0) = "~/admin/Site/updatesite.aspx"
            ' The two master pages and the footer user control are listed beside the page itself,
            ' so a change to any of these files counts as a change to this page.
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' The wrapped list is stored once as Object and replayed by AddWrappedFileDependencies
            ' for each new instance.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            ' Set only after both Shared fields have been assigned.
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            ' CType throws InvalidCastException at run time if Context.Profile is not a
            ' DefaultProfile.
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            ' Read through Context on each access, so it always reflects the request currently
            ' being handled.
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' The only content of the "navigator" area is a breadcrumb running from the home page,
        ' through a link to sitelist.aspx, to the current edit step; &gt; is the escaped >
        ' separator.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;<a href=""sitelist.aspx"">站点管理</a> &gt; 修改站点" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ServiceReference
        Dim reference As ServiceReference = New ServiceReference()
        ' Resolved from ~/admin/Site/, this path points at ~/admin/service/physicalPath.asmx. The
        ' getPhtysicalPath script written in __RenderContent2 calls this service's
        ' GetPhysicalPath.
        reference.Path = "../service/physicalPath.asmx"
        Return reference
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As ServiceReferenceCollection)
        Dim reference As ServiceReference = __BuildControl__control3()
        ' The proxy's Services collection receives this one reference and no other.
        __ctrl.Add(reference)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManagerProxy1() As ScriptManagerProxy
        Dim proxy As ScriptManagerProxy = New ScriptManagerProxy()
        ' Each builder assigns the new control to its base-class field before configuring it, so
        ' code in Site.updatesite works with the same instance that is rendered.
        ScriptManagerProxy1 = proxy
        ' TemplateControl = Me makes the page the owner used to resolve relative paths and event
        ' handlers for this control.
        proxy.TemplateControl = Me
        proxy.ID = "ScriptManagerProxy1"
        __BuildControl__control2(proxy.Services)
        Return proxy
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSiteName() As Tordevik.Control.TextBox
        Dim textBox As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        txtSiteName = textBox
        textBox.TemplateControl = Me
        ' ApplyStyleSheetSkin applies any stylesheet-theme skin first, so the explicit properties
        ' set afterwards override it.
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtSiteName"
        ' MaxLength 50 matches the UpperBound of 50 on this field's validator in
        ' __BuildControl__control5.
        textBox.MaxLength = 50
        textBox.Width = New Unit(300.0, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSiteNameTip() As HtmlGenericControl
        ' An empty span beside the site name box. Its ID gives it a stable client-side identity.
        Dim tip As HtmlGenericControl = New HtmlGenericControl("span")
        txtSiteNameTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtSiteNameTip"
        Return tip
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = New Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "站点名称不能为空，长度在1-50个字符，中英文字符均可。"
        validator.LowerBound = 1
        validator.UpperBound = 50
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        ' Each validator goes into its container's Validators collection. The other control-number
        ' pairs below repeat this pattern for every validated field.
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control5()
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
        container.ControlToValidate = "txtSiteName"
        ' Names the ValidatorSummary built in __BuildControlsumSiteSetting. All six containers
        ' share this one summary.
        container.ContainerId = "sumSiteSetting"
        __BuildControl__control4(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSiteDomain() As Tordevik.Control.TextBox
        Dim textBox As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        txtSiteDomain = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtSiteDomain"
        ' The domain box takes up to 100 characters. Its validator in __BuildControl__control7
        ' sets no LowerBound or UpperBound, so MaxLength is the only length cap set for it in this
        ' file.
        textBox.MaxLength = 100
        textBox.Width = New Unit(300.0, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSiteDomainTip() As HtmlGenericControl
        Dim tip As HtmlGenericControl = New HtmlGenericControl("span")
        txtSiteDomainTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtSiteDomainTip"
        Return tip
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = New Tordevik.Control.Validator.InputStringClientValidator()
        ' Carries only a message saying that the absolute path must not be empty; the bounds stay
        ' at InputStringClientValidator's defaults.
        validator.ErrorMessage = "站点绝对路径不能为空。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control7()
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
        container.Description = "站点的完整路径，例如：““http://www.yoursite.example””。"
        container.ControlToValidate = "txtSiteDomain"
        container.ContainerId = "sumSiteSetting"
        __BuildControl__control6(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtVirtualPath() As Tordevik.Control.TextBox
        Dim textBox As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        txtVirtualPath = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtVirtualPath"
        textBox.MaxLength = 500
        ' Starts as "/", the default that the tip text names, and takes up to 500 characters.
        ' There is no validator container for it. Its value is what the client script sends to
        ' GetPhysicalPath.
        textBox.Text = "/"
        textBox.Width = New Unit(300.0, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtVirtualPathTip() As HtmlGenericControl
        Dim tip As HtmlGenericControl = New HtmlGenericControl("span")
        txtVirtualPathTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtVirtualPathTip"
        ' Unlike the other tip spans, this one carries text and the msgNone class. SetAttribute
        ' writes class as a raw attribute on the span.
        DirectCast(tip, IAttributeAccessor).SetAttribute("class", "msgNone")
        Dim parser As IParserAccessor = tip
        ' The tip tells the user that the relative path defaults to "/".
        parser.AddParsedSubObject(New LiteralControl("站点相对路径，默认为""/""。 "))
        Return tip
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As ListItem
        Dim item As ListItem = New ListItem()
        ' Value "0", preselected, makes relative paths the default choice; Value "1" in the next
        ' item selects absolute paths.
        item.Value = "0"
        item.Selected = True
        item.Text = "使用相对路径"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As ListItem
        Dim item As ListItem = New ListItem()
        item.Value = "1"
        item.Text = "使用绝对路径"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control9()
        __ctrl.Add(firstItem)
        Dim secondItem As ListItem = __BuildControl__control10()
        __ctrl.Add(secondItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlRadioButtonListAbsoluteUrl() As RadioButtonList
        Dim list As RadioButtonList = New RadioButtonList()
        RadioButtonListAbsoluteUrl = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "RadioButtonListAbsoluteUrl"
        ' Horizontal direction with Flow layout renders the two options inline as spans rather
        ' than inside a table.
        list.RepeatDirection = RepeatDirection.Horizontal
        list.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control8(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPhysicalPath() As Tordevik.Control.TextBox
        Dim textBox As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        txtPhysicalPath = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtPhysicalPath"
        ' No MaxLength is set. The client script's complate callback looks this box up by its
        ' ClientID, and ValidatorContainer4 checks it.
        textBox.Width = New Unit(300.0, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPhysicalPathTip() As HtmlGenericControl
        Dim tip As HtmlGenericControl = New HtmlGenericControl("span")
        txtPhysicalPathTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtPhysicalPathTip"
        Return tip
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = New Tordevik.Control.Validator.InputStringClientValidator()
        ' The message says the physical path must be filled in.
        validator.ErrorMessage = "站点物理路径必须填写。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control12()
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
        ' Description asks for the physical path; the validator from __BuildControl__control12
        ' carries the matching error message.
        container.Description = "请填写站点物理路径。"
        container.ControlToValidate = "txtPhysicalPath"
        container.ContainerId = "sumSiteSetting"
        __BuildControl__control11(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtIndexFileName() As Tordevik.Control.TextBox
        Dim textBox As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        txtIndexFileName = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtIndexFileName"
        ' Text is set explicitly to an empty string, and ValidatorContainer5 checks the field.
        textBox.Text = ""
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtIndexFileNameTip() As HtmlGenericControl
        Dim tip As HtmlGenericControl = New HtmlGenericControl("span")
        txtIndexFileNameTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtIndexFileNameTip"
        Return tip
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = New Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "首页文件名不能为空。"
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control14()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer5() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer5 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer5"
        container.Description = "请填写您希望生成的首页文件名,如：““default.html””。"
        container.ControlToValidate = "txtIndexFileName"
        container.ContainerId = "sumSiteSetting"
        __BuildControl__control13(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As ListItem
        Dim item As ListItem = New ListItem()
        ' Neither item sets a Value, so ListItem.Value falls back to the Text. SelectedValue
        ' therefore returns the label itself, either dynamic browsing or generate static files.
        item.Text = "动态浏览"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As ListItem
        Dim item As ListItem = New ListItem()
        ' Generating static files is the preselected mode.
        item.Selected = True
        item.Text = "生成静态文件"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control15(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control16()
        __ctrl.Add(firstItem)
        Dim secondItem As ListItem = __BuildControl__control17()
        __ctrl.Add(secondItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlradLstViewState() As RadioButtonList
        Dim list As RadioButtonList = New RadioButtonList()
        radLstViewState = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "radLstViewState"
        ' RepeatColumns 2 with Flow layout places both options on one line.
        list.RepeatColumns = 2
        list.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control15(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtIndexTempatePage() As Tordevik.Control.TextBox
        Dim textBox As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        txtIndexTempatePage = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtIndexTempatePage"
        ' The home template box and the template base path box are 250 pixels wide and have no
        ' validator containers here, so either can be submitted empty.
        textBox.Width = New Unit(250.0, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtTemplatePath() As Tordevik.Control.TextBox
        Dim textBox As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        txtTemplatePath = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtTemplatePath"
        textBox.Width = New Unit(250.0, UnitType.Pixel)
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As ListItem
        Dim item As ListItem = New ListItem()
        ' The options are the site root, or the parent column's directory (with the site root as
        ' the default for a root column). Neither item has a Value, so each Value equals its Text.
        item.Text = "站点根目录"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As ListItem
        Dim item As ListItem = New ListItem()
        item.Selected = True
        ' The parent-directory option is preselected.
        item.Text = "上级栏目目录(根栏目默认值站点根目录)"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control18(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control19()
        __ctrl.Add(firstItem)
        Dim secondItem As ListItem = __BuildControl__control20()
        __ctrl.Add(secondItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlradlstColumnPathType() As RadioButtonList
        Dim list As RadioButtonList = New RadioButtonList()
        radlstColumnPathType = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "radlstColumnPathType"
        list.RepeatColumns = 2
        list.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control18(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtColumnDefaultName() As Tordevik.Control.TextBox
        Dim textBox As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        txtColumnDefaultName = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtColumnDefaultName"
        ' Starts as default.html. MaxLength 20 stops typing past 20 characters, tighter than the
        ' validator's UpperBound of 256. A 21-character name therefore cannot be typed, even
        ' though the validator alone would accept it.
        textBox.Text = "default.html"
        textBox.MaxLength = 20
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtColumnDefaultNameTip() As HtmlGenericControl
        Dim tip As HtmlGenericControl = New HtmlGenericControl("span")
        txtColumnDefaultNameTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtColumnDefaultNameTip"
        Return tip
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = New Tordevik.Control.Validator.InputStringClientValidator()
        ' LowerBound 1 rejects an empty file name; the 1 to 256 range matches the special-page
        ' validator's.
        validator.ErrorMessage = "文件名不能为空。"
        validator.LowerBound = 1
        validator.UpperBound = 256
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control21(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control22()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer23() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer23 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer23"
        ' Validates txtColumnDefaultName and reports to the shared summary, like the other five
        ' containers.
        container.Description = "设置默认的栏目静态页文件名,如：default.html"
        container.ControlToValidate = "txtColumnDefaultName"
        container.ContainerId = "sumSiteSetting"
        __BuildControl__control21(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As ListItem
        Dim item As ListItem = New ListItem()
        ' Same two options as the column list, except that the second names the parent
        ' special-topic directory; no Values are set here either.
        item.Text = "站点根目录"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As ListItem
        Dim item As ListItem = New ListItem()
        item.Selected = True
        item.Text = "上级专题目录(根栏目默认值站点根目录)"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control23(ByVal __ctrl As ListItemCollection)
        Dim firstItem As ListItem = __BuildControl__control24()
        __ctrl.Add(firstItem)
        Dim secondItem As ListItem = __BuildControl__control25()
        __ctrl.Add(secondItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlradlstSpecialPathType() As RadioButtonList
        Dim list As RadioButtonList = New RadioButtonList()
        radlstSpecialPathType = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "radlstSpecialPathType"
        list.RepeatColumns = 2
        list.RepeatLayout = RepeatLayout.Flow
        __BuildControl__control23(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSpecialDefaultName() As Tordevik.Control.TextBox
        Dim textBox As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
        txtSpecialDefaultName = textBox
        textBox.TemplateControl = Me
        textBox.ApplyStyleSheetSkin(Me)
        textBox.ID = "txtSpecialDefaultName"
        ' Starts as index.html, while ValidatorContainer7's Description gives default.html as its
        ' example. MaxLength 20 again sits below the validator's 256.
        textBox.Text = "index.html"
        textBox.MaxLength = 20
        Return textBox
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSpecialDefaultNameTip() As HtmlGenericControl
        Dim tip As HtmlGenericControl = New HtmlGenericControl("span")
        txtSpecialDefaultNameTip = tip
        tip.TemplateControl = Me
        tip.ID = "txtSpecialDefaultNameTip"
        Return tip
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As Tordevik.Control.Validator.InputStringClientValidator
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = New Tordevik.Control.Validator.InputStringClientValidator()
        validator.ErrorMessage = "文件名不能为空。"
        validator.LowerBound = 1
        validator.UpperBound = 256
        Return validator
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control26(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
        Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control27()
        __ctrl.Add(validator)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlValidatorContainer7() As Tordevik.Control.Validator.ValidatorContainer
        Dim container As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
        ValidatorContainer7 = container
        container.TemplateControl = Me
        container.ApplyStyleSheetSkin(Me)
        container.Nullable = False
        container.ID = "ValidatorContainer7"
        container.Description = "填写您希望生成的专题页文件名,如：default.html"
        ' The last of the six validated fields; all six send their results to sumSiteSetting.
        container.ControlToValidate = "txtSpecialDefaultName"
        container.ContainerId = "sumSiteSetting"
        __BuildControl__control26(container.Validators)
        Return container
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Tordevik.Control.Button
        Dim button As Tordevik.Control.Button = New Tordevik.Control.Button()
        btnSave = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnSave"
        button.EnableClientValidate = True
        button.Text = "提 交"
        ' RemoveHandler before AddHandler keeps btnSave_Click attached exactly once, even if the
        ' same button passed through here again. On a fresh button the removal does nothing.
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
        ' Save turns EnableClientValidate on and Back turns it off. That flag, the text and the
        ' handler are the only differences between the two buttons.
        button.EnableClientValidate = False
        button.Text = "返 回"
        RemoveHandler button.Click, AddressOf MyBase.btnBack_Click
        ' The same remove-then-add pair keeps btnBack_Click from being attached twice.
        AddHandler button.Click, AddressOf MyBase.btnBack_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlsumSiteSetting() As Tordevik.Control.Validator.ValidatorSummary
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = New Tordevik.Control.Validator.ValidatorSummary()
        ' One summary collects the output of all six validator containers. It is built last and
        ' rendered after the form's closing div tags.
        sumSiteSetting = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        ' This ID is the target of every ContainerId "sumSiteSetting" above. Renaming it breaks
        ' all six links.
        summary.ID = "sumSiteSetting"
        Return summary
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim proxy As ScriptManagerProxy = __BuildControlScriptManagerProxy1()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(proxy)
        ' Where a field has them, its text box, tip and validator container are added in that
        ' order. __RenderContent2 indexes these positions: the site name takes 1, 2 and 3, and the
        ' domain 4, 5 and 6.
        Dim siteName As Tordevik.Control.TextBox = __BuildControltxtSiteName()
        parser.AddParsedSubObject(siteName)
        Dim siteNameTip As HtmlGenericControl = __BuildControltxtSiteNameTip()
        parser.AddParsedSubObject(siteNameTip)
        Dim siteNameValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
        parser.AddParsedSubObject(siteNameValidator)
        Dim siteDomain As Tordevik.Control.TextBox = __BuildControltxtSiteDomain()
        parser.AddParsedSubObject(siteDomain)
        Dim siteDomainTip As HtmlGenericControl = __BuildControltxtSiteDomainTip()
        parser.AddParsedSubObject(siteDomainTip)
        Dim siteDomainValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer2()
        parser.AddParsedSubObject(siteDomainValidator)
        ' The virtual path adds only two children, 7 and 8, because it has no validator. That puts
        ' the radio list at 9 and the physical path group at 10, 11 and 12.
        Dim virtualPath As Tordevik.Control.TextBox = __BuildControltxtVirtualPath()
        parser.AddParsedSubObject(virtualPath)
        Dim virtualPathTip As HtmlGenericControl = __BuildControltxtVirtualPathTip()
        parser.AddParsedSubObject(virtualPathTip)
        Dim absoluteUrlList As RadioButtonList = __BuildControlRadioButtonListAbsoluteUrl()
        parser.AddParsedSubObject(absoluteUrlList)
        Dim physicalPath As Tordevik.Control.TextBox = __BuildControltxtPhysicalPath()
        parser.AddParsedSubObject(physicalPath)
        Dim physicalPathTip As HtmlGenericControl = __BuildControltxtPhysicalPathTip()
        parser.AddParsedSubObject(physicalPathTip)
        Dim physicalPathValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer4()
        parser.AddParsedSubObject(physicalPathValidator)
        ' The index file name group takes 13, 14 and 15.
        Dim indexFileName As Tordevik.Control.TextBox = __BuildControltxtIndexFileName()
        parser.AddParsedSubObject(indexFileName)
        Dim indexFileNameTip As HtmlGenericControl = __BuildControltxtIndexFileNameTip()
        parser.AddParsedSubObject(indexFileNameTip)
        Dim indexFileNameValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer5()
        parser.AddParsedSubObject(indexFileNameValidator)
        ' Children 16 to 19 are the view-mode list, the two template boxes and the column path
        ' list, each rendered alone in its own row.
        Dim viewModeList As RadioButtonList = __BuildControlradLstViewState()
        parser.AddParsedSubObject(viewModeList)
        Dim indexTemplatePage As Tordevik.Control.TextBox = __BuildControltxtIndexTempatePage()
        parser.AddParsedSubObject(indexTemplatePage)
        Dim templatePath As Tordevik.Control.TextBox = __BuildControltxtTemplatePath()
        parser.AddParsedSubObject(templatePath)
        Dim columnPathTypeList As RadioButtonList = __BuildControlradlstColumnPathType()
        parser.AddParsedSubObject(columnPathTypeList)
        ' The column default name group takes 20 to 22, the special path list 23, and the special
        ' default name group 24 to 26.
        Dim columnDefaultName As Tordevik.Control.TextBox = __BuildControltxtColumnDefaultName()
        parser.AddParsedSubObject(columnDefaultName)
        Dim columnDefaultNameTip As HtmlGenericControl = __BuildControltxtColumnDefaultNameTip()
        parser.AddParsedSubObject(columnDefaultNameTip)
        Dim columnDefaultNameValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer23()
        parser.AddParsedSubObject(columnDefaultNameValidator)
        Dim specialPathTypeList As RadioButtonList = __BuildControlradlstSpecialPathType()
        parser.AddParsedSubObject(specialPathTypeList)
        Dim specialDefaultName As Tordevik.Control.TextBox = __BuildControltxtSpecialDefaultName()
        parser.AddParsedSubObject(specialDefaultName)
        Dim specialDefaultNameTip As HtmlGenericControl = __BuildControltxtSpecialDefaultNameTip()
        parser.AddParsedSubObject(specialDefaultNameTip)
        Dim specialDefaultNameValidator As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer7()
        parser.AddParsedSubObject(specialDefaultNameValidator)
        ' Save and Back become 27 and 28, and the summary after them becomes 29.
        Dim saveButton As Tordevik.Control.Button = __BuildControlbtnSave()
        parser.AddParsedSubObject(saveButton)
        Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumSiteSetting()
        parser.AddParsedSubObject(summary)
        ' Replaces default child rendering with __RenderContent2, which writes the HTML around the
        ' children and renders each one by index.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent2))
    End Sub

    ''' <summary>
    ''' Static HTML comes from literal strings and from resource slices; controls are rendered
    ''' through parameterContainer.Controls(n). Each n must match the add order in
    ''' __BuildControlContent2. Inserting a control there without updating these indexes shifts
    ''' every later row onto the wrong control.
    ''' </summary>
    Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "    ")
        ' Child 0, the ScriptManagerProxy, is rendered before the script block that relies on its
        ' service reference.
        parameterContainer.Controls(0).RenderControl(__w)
        ' The script calls the client proxy that the service reference provides, passing the
        ' virtual path box's current value, and supplies complate and error as the success and
        ' failure callbacks.
        __w.Write(vbCrLf & vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "        function getPhtysicalPath() {" & vbCrLf & "            Tordevik.Web.Manage.service.physicalPath.GetPhysicalPath($get(""")
        ' ClientID is written rather than ID because the box sits inside a content container of
        ' the master page, whose naming prefix becomes part of the rendered id.
        __w.Write(txtVirtualPath.ClientID)
        __w.Write(""").value, complate, error);" & vbCrLf & "        }" & vbCrLf & "        function complate(result) {" & vbCrLf & "            $get(""")
        ' complate looks up the physical path box by its ClientID.
        __w.Write(txtPhysicalPath.ClientID)
        ' Copies 301 bytes of UTF-8 markup, starting at offset 34060, from the string resource
        ' attached in FrameworkInitialize. The True argument marks the slice as ASCII-only.
        MyBase.WriteUTF8ResourceString(__w, 34060, 301, True)
        ' The physical path box's ClientID is written a second time, between the two resource
        ' slices.
        __w.Write(txtPhysicalPath.ClientID)
        ' This slice starts at 34060 + 301 = 34361, exactly where the previous one ended, and its
        ' 509 bytes run to 34870, where the slice after control 12 begins. False allows non-ASCII
        ' text in it.
        MyBase.WriteUTF8ResourceString(__w, 34361, 509, False)
        ' Children 1 to 3, the site name box, its tip and its validator container, share one table
        ' cell.
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(3).RenderControl(__w)
        ' Each row follows the same pattern: close the previous cell, then write a label cell 100
        ' pixels wide and open the value cell.
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    站点绝对路径：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Children 4 to 6 belong to the domain field, shown under the absolute path label.
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    站点相对路径：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Children 7 and 8 are the virtual path box and its tip; there is no validator to render
        ' in this row.
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(8).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    是否使用绝对路径：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Child 9, the absolute-or-relative radio list, sits alone in its row.
        parameterContainer.Controls(9).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    站点物理路径：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Children 10 to 12 form the physical path group, which the script's callback fills.
        parameterContainer.Controls(10).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(11).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(12).RenderControl(__w)
        ' The third resource slice runs from 34870 to 34870 + 385 = 35255 and sits between the
        ' physical path group and the index file name controls 13 to 15.
        MyBase.WriteUTF8ResourceString(__w, 34870, 385, False)
        parameterContainer.Controls(13).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(14).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(15).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    首页浏览方式：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Child 16 is the view-mode list, dynamic browsing or generate static files.
        parameterContainer.Controls(16).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    首页模板：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Children 17 and 18 are the home template box and the template base path box, each in its
        ' own row.
        parameterContainer.Controls(17).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    模板存放基础路径：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        parameterContainer.Controls(18).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    栏目页保存目录：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Child 19 is the column path list.
        parameterContainer.Controls(19).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    栏目页文件名：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Children 20 to 22 are the column default name box, its tip and ValidatorContainer23.
        parameterContainer.Controls(20).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(21).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(22).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    专题页保存目录：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Child 23 is the special path list.
        parameterContainer.Controls(23).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    专题页文件名：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
        ' Children 24 to 26 are the special default name group, the last validated field.
        parameterContainer.Controls(24).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(25).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(26).RenderControl(__w)
        __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
        ' Save (27) and Back (28) sit inside the submitWrap div that follows the closing table
        ' tag.
        parameterContainer.Controls(27).RenderControl(__w)
        __w.Write(vbCrLf & "            ")
        parameterContainer.Controls(28).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
        ' The summary, child 29, is rendered outside the table and its wrapper div. As the highest
        ' index used, it requires the container to hold at least 30 children, or this call throws.
        parameterContainer.Controls(29).RenderControl(__w)
        __w.Write(vbCrLf)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_site_updatesite_aspx)
        ' Resolved from ~/admin/Site/, ../form.master becomes ~/admin/form.master, the second
        ' entry in the dependency list.
        __ctrl.MasterPageFile = "../form.master"
        Me.InitializeCulture()
        ' "navigator" and "content" are matched against ContentPlaceHolder IDs in the master page.
        ' The breadcrumb builder goes to the first and the form builder to the second.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        ' Only whitespace literals are added directly to the page, since a page with a master page
        ' may hold nothing else outside its Content regions.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        ' Passing Me gives __BuildControlTree the page instance on which to set MasterPageFile and
        ' add the top-level literals.
        __BuildControlTree(Me)
        ' Re-attaches the wrapped list prepared once in the constructor, so every instance tracks
        ' the same four files.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' Returns a fixed value for this page type, the same for every instance and every request.
        Return -824402173
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Adds no behaviour of its own: the request passes straight to the base Page pipeline,
        ' which runs initialization, events and rendering.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
