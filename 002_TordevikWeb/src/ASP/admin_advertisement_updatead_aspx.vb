' Builds the control tree and HTML for an advertisement edit form and passes each request to the
' inherited page class. FrameworkInitialize calls __BuildControlTree, which sets the master page
' and registers two content templates. The "content" builder creates 39 controls in a fixed order
' and installs __RenderContent2, which writes the markup and renders those controls by index, so
' both methods must list them in the same order. The control builders store their controls in
' inherited members of the same name. Scripts written into the markup find controls by ClientID,
' and two validators call those scripts by function name.
Imports Tordevik.Web
Imports Microsoft.VisualBasic
Imports System.Web.UI
Imports System.Web
Imports Tordevik.Web.Manage


Namespace Global.ASP
    ''' <summary>
    ''' Page class for admin/Advertisement/updatead.aspx, deriving from Advertisement.updatead. It
    ''' builds the same control tree as the markup below and assigns each control to the member of
    ''' the same name. Code that reads txtName, btnSave and the rest sees exactly the instances
    ''' created here.
    ''' </summary>
    Public Class admin_advertisement_updatead_aspx
        Inherits Advertisement.updatead
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across all instances, so the dependency list is worked out once for the first
        ''' instance only. Every later instance reuses __fileDependencies.
        ''' </summary>
        Private Shared __initialized As Boolean

        ''' <summary>
        ''' Holds the wrapped form of the four dependency paths, as returned by
        ''' GetWrappedFileDependencies. It is typed Object because this class only passes it back to
        ''' AddWrappedFileDependencies in FrameworkInitialize and never reads into it. It stays
        ''' Nothing until the constructor's setup block has run for the first time.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' The base constructor runs first. After that, the path assignment is the only work here
        ''' that repeats on every construction, and the dependency block is skipped once the shared
        ''' flag is set.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
            ' Relative paths used later are resolved against the folder of this path,
            ' ~/admin/Advertisement/. For example, "../form.master" in __BuildControlTree resolves
            ' to ~/admin/form.master, which is the same file listed as dependencies(1) below.
            Me.AppRelativeVirtualPath = "~/admin/Advertisement/updatead.aspx"
            ' Only the first construction gets past this check. Changing the dependency list needs
            ' no per-request work, but it only takes effect once the shared state is rebuilt.
            If Not __initialized Then
                ' In VB the bound 3 is the upper index, so this array holds four paths, 0 to 3.
                ' Adding a fifth path means raising the bound to 4.
                Dim dependencies(3) As String
                ' Index 0 is this page's own markup file, the same path assigned to
                ' AppRelativeVirtualPath above, so an edit to the page itself also counts as a
                ' change.
                dependencies(0) = "~/admin/Advertisement/updatead.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                ' Each of these four files feeds the output: the page, both master pages and the
                ' footer user control. Listing them here makes a change to any of them invalidate
                ' this page.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                ' The flag is raised only after __fileDependencies has been stored. If
                ' GetWrappedFileDependencies throws, the flag stays False and the next
                ' construction runs the block again, so the shared field is not left empty behind
                ' a raised flag.
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Casts the request's profile to DefaultProfile. Members beyond the default profile are
        ''' not reachable through this property.
        ''' </summary>
        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                ' CType leaves Nothing as Nothing and throws InvalidCastException if the profile
                ' object is of an incompatible type. Callers therefore get either a
                ' DefaultProfile, Nothing, or an exception, never a silently converted value.
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Gives page code the HttpApplication that is handling the current request. The value is
        ''' read from the HttpContext on each call and is not cached in a field.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        ''' <summary>
        ''' Builds the "navigator" content region as a single literal holding a breadcrumb trail. It
        ''' contains no server control, so no member is assigned, and no render delegate is
        ''' installed, so the container renders this child in the usual way.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As IParserAccessor = __ctrl
            ' The link target adlist.aspx is relative to the page URL, so from
            ' ~/admin/Advertisement/updatead.aspx it resolves to
            ' ~/admin/Advertisement/adlist.aspx. The &gt; entities are written as they stand and
            ' display as > characters between the crumbs.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;<a href=""adlist.aspx"">广告管理</a>&gt; 修改广告" & vbCrLf))
        End Sub

        ''' <summary>
        ''' Builds the ad name box. The text box builders on this page follow the same steps: create
        ''' the control, store it in the inherited member, set TemplateControl, apply the stylesheet
        ''' skin, set the explicit properties, and return the control so __BuildControlContent2 can
        ''' append it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtName() As Tordevik.Control.TextBox
            Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
            Me.txtName = ctrl
            ' With TemplateControl set to this page, any relative path the control resolves is
            ' taken from this page's folder.
            ctrl.TemplateControl = Me
            ' ApplyStyleSheetSkin runs before ID, MaxLength and Width are set. Any skin value for
            ' these properties is therefore overwritten by the explicit values that follow.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtName"
            ' Caps browser input for the ad name at 50 characters. Server code still receives
            ' whatever is posted.
            ctrl.MaxLength = 50
            ' Unit(502.0, Pixel) renders as a width of 502px in the control's style. The other
            ' boxes use the same form with their own numbers, for example 120px for the size boxes
            ' and 400px for the URL and text fields.
            ctrl.Width = New System.Web.UI.WebControls.Unit(502.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' Holds the ad type as a string. No skin is applied and no initial value is set here, so
        ''' unless other code writes to it the field posts back an empty value. The client function
        ''' func treats that empty value as no type chosen.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlHiddenFieldAdsType() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As System.Web.UI.WebControls.HiddenField = New System.Web.UI.WebControls.HiddenField()
            Me.HiddenFieldAdsType = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "HiddenFieldAdsType"
            Return ctrl
        End Function

        ''' <summary>
        ''' An empty span with a fixed server ID, placed after the hidden ad type field. This class
        ''' adds no content to it, so it renders empty unless code elsewhere fills the txtNameTip
        ''' member.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtNameTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            Me.txtNameTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtNameTip"
            Return ctrl
        End Function

        ''' <summary>
        ''' Client check for the ad name. The message says the name must not be empty.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlNameValidator() As Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = New Tordevik.Control.Validator.InputStringClientValidator()
            validator.ErrorMessage = "广告名称不能为空。"
            Return validator
        End Function

        ''' <summary>
        ''' Fills the validator collection passed in by __BuildControlValidatorContainer1 with the
        ''' single name validator. The collection belongs to that container, so the validator runs
        ''' as part of the container's check.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlNameValidators(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControlNameValidator()
            __ctrl.Add(validator)
        End Sub

        ''' <summary>
        ''' Builds the container that ties the name validator to its input and to the summary. Both
        ''' links use server ID strings rather than object references, so renaming txtName or
        ''' sumSiteSetting also means changing the strings below.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
            Dim ctrl As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
            Me.ValidatorContainer1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ' Nullable is False on all three containers on this page (name, expire date, price).
            ctrl.Nullable = False
            ctrl.ID = "ValidatorContainer1"
            ' Must equal the ID set in __BuildControltxtName. The container receives only this
            ' string to identify its input, so the two must change together.
            ctrl.ControlToValidate = "txtName"
            ' All three containers use "sumSiteSetting", the ID given to the ValidatorSummary
            ' built last in __BuildControlContent2. Their messages therefore share that one
            ' summary control as their target.
            ctrl.ContainerId = "sumSiteSetting"
            Me.__BuildControlNameValidators(ctrl.Validators)
            Return ctrl
        End Function

        ''' <summary>
        ''' The image URL box has no MaxLength, unlike the name box, so the browser does not cap its
        ''' length. At 400px it matches the width of the other URL and text fields on this page.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxType1ImageUrl() As Tordevik.Control.TextBox
            Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
            Me.TextBoxType1ImageUrl = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "TextBoxType1ImageUrl"
            ctrl.Width = New System.Web.UI.WebControls.Unit(400.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' Image width and height are plain text boxes, not numeric controls. This page attaches no
        ''' validator container to them, so whatever text is typed, empty included, is posted as a
        ''' string.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxType1Width() As Tordevik.Control.TextBox
            Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
            Me.TextBoxType1Width = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "TextBoxType1Width"
            ctrl.Width = New System.Web.UI.WebControls.Unit(120.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxType1Height() As Tordevik.Control.TextBox
            Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
            Me.TextBoxType1Height = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "TextBoxType1Height"
            ctrl.Width = New System.Web.UI.WebControls.Unit(120.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxType1LinkUrl() As Tordevik.Control.TextBox
            Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
            Me.TextBoxType1LinkUrl = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "TextBoxType1LinkUrl"
            ctrl.Width = New System.Web.UI.WebControls.Unit(400.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' The two target items are built by separate functions and added in order by
        ''' __BuildControlType1TargetItems, so this unselected item gets index 0.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlType1TargetCurrentItem() As System.Web.UI.WebControls.ListItem
            Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
            ' An empty target value means the link opens in the current window. "_blank" below
            ' opens a new one, and that item is selected by default.
            item.Value = ""
            item.Text = "当前窗口"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlType1TargetNewItem() As System.Web.UI.WebControls.ListItem
            Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
            item.Value = "_blank"
            ' With Selected set, a new ad defaults to opening its link in a new window until saved
            ' data says otherwise.
            item.Selected = True
            item.Text = "新窗口"
            Return item
        End Function

        ''' <summary>
        ''' Adds the two link target choices in a fixed order: index 0 holds the empty value and
        ''' index 1 holds "_blank". Because the second item is preselected, SelectedIndex reads 1
        ''' and SelectedValue reads "_blank" before any saved data is applied.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlType1TargetItems(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim currentItem As System.Web.UI.WebControls.ListItem = Me.__BuildControlType1TargetCurrentItem()
            __ctrl.Add(currentItem)
            Dim newItem As System.Web.UI.WebControls.ListItem = Me.__BuildControlType1TargetNewItem()
            __ctrl.Add(newItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRadioButtonListType1Target() As System.Web.UI.WebControls.RadioButtonList
            ' Flow layout with horizontal repeat renders the two choices inline on one line, with
            ' no table around them.
            Dim ctrl As System.Web.UI.WebControls.RadioButtonList = New System.Web.UI.WebControls.RadioButtonList()
            Me.RadioButtonListType1Target = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadioButtonListType1Target"
            ctrl.RepeatDirection = System.Web.UI.WebControls.RepeatDirection.Horizontal
            ctrl.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
            Me.__BuildControlType1TargetItems(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Free-text box for the image ad's tooltip. In its rendered row it is paired with the hint
        ''' div built next, at indexes 9 and 10.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxType1Tooltip() As Tordevik.Control.TextBox
            Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
            Me.TextBoxType1Tooltip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "TextBoxType1Tooltip"
            ctrl.Width = New System.Web.UI.WebControls.Unit(400.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxType1TooltipTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            ' Rendered as a div holding a fixed hint line for the tooltip box. The hint text is a
            ' child literal, so this control renders its own content.
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            Me.TextBoxType1TooltipTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "TextBoxType1TooltipTip"
            Dim parser As IParserAccessor = ctrl
            ' The literal keeps the line breaks and indentation from the markup. Browsers collapse
            ' that whitespace, so only the hint text shows inside the div.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        当鼠标移动到链接上方显示的文字" & vbCrLf & "                    "))
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlType1ClickStatOnItem() As System.Web.UI.WebControls.ListItem
            Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
            ' Click counting is stored as the strings "1" (on, the default) and "0" (off). Code
            ' reading SelectedValue gets these strings, not a Boolean.
            item.Value = "1"
            item.Selected = True
            item.Text = "统计点击次数"
            Return item
        End Function

        ''' <summary>
        ''' This item is not marked Selected, so of the two counting items only "1" starts selected.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlType1ClickStatOffItem() As System.Web.UI.WebControls.ListItem
            Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
            item.Value = "0"
            item.Text = "不统计点击次数"
            Return item
        End Function

        ''' <summary>
        ''' Adds "1" and then "0", so index 0 means counting on and index 1 means counting off. Code
        ''' that reads SelectedIndex instead of SelectedValue must rely on this order.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlType1ClickStatItems(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim onItem As System.Web.UI.WebControls.ListItem = Me.__BuildControlType1ClickStatOnItem()
            __ctrl.Add(onItem)
            Dim offItem As System.Web.UI.WebControls.ListItem = Me.__BuildControlType1ClickStatOffItem()
            __ctrl.Add(offItem)
        End Sub

        ''' <summary>
        ''' Uses the same horizontal flow layout as the target list, so the two counting choices
        ''' also sit on one line inside their table cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRadioButtonListType1EnableClickStat() As System.Web.UI.WebControls.RadioButtonList
            Dim ctrl As System.Web.UI.WebControls.RadioButtonList = New System.Web.UI.WebControls.RadioButtonList()
            Me.RadioButtonListType1EnableClickStat = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadioButtonListType1EnableClickStat"
            ctrl.RepeatDirection = System.Web.UI.WebControls.RepeatDirection.Horizontal
            ctrl.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
            Me.__BuildControlType1ClickStatItems(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Flash URL box for type 2 ads. It has the same 400px width and no MaxLength, like the
        ''' image URL box.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxType2FlashUrl() As Tordevik.Control.TextBox
            Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
            Me.TextBoxType2FlashUrl = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "TextBoxType2FlashUrl"
            ctrl.Width = New System.Web.UI.WebControls.Unit(400.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' Type 2 has its own width and height boxes instead of reusing the type 1 ones. Each ad
        ''' type's size values therefore post as separate fields, and values entered for one type do
        ''' not overwrite the other's.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxType2Width() As Tordevik.Control.TextBox
            Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
            Me.TextBoxType2Width = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "TextBoxType2Width"
            ctrl.Width = New System.Web.UI.WebControls.Unit(120.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxType2Height() As Tordevik.Control.TextBox
            Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
            Me.TextBoxType2Height = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "TextBoxType2Height"
            ctrl.Width = New System.Web.UI.WebControls.Unit(120.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxType3Code() As Tordevik.Control.TextBox
            Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
            Me.TextBoxType3Code = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "TextBoxType3Code"
            ' The code box is 90% wide and 200 px tall, multi-line. It is rendered in rows tagged
            ' adstype="4", together with the iframe fields.
            ctrl.Width = New System.Web.UI.WebControls.Unit(90.0R, System.Web.UI.WebControls.UnitType.Percentage)
            ctrl.Height = New System.Web.UI.WebControls.Unit(200.0R, System.Web.UI.WebControls.UnitType.Pixel)
            ' MultiLine makes the box render as a textarea element, so pasted code can span
            ' several lines and posts back with its line breaks.
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
            Return ctrl
        End Function

        ''' <summary>
        ''' Iframe URL box. Unlike the image and Flash rows, its row has no picker button, so the
        ''' address must be typed.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxType4Url() As Tordevik.Control.TextBox
            Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
            Me.TextBoxType4Url = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "TextBoxType4Url"
            ctrl.Width = New System.Web.UI.WebControls.Unit(400.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' The iframe size boxes at indexes 17 and 18 use the same 120px width as the image and
        ''' Flash size boxes, which keeps the size rows alike across ad types.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxType4Width() As Tordevik.Control.TextBox
            Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
            Me.TextBoxType4Width = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "TextBoxType4Width"
            ctrl.Width = New System.Web.UI.WebControls.Unit(120.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxType4Height() As Tordevik.Control.TextBox
            Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
            Me.TextBoxType4Height = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "TextBoxType4Height"
            ctrl.Width = New System.Web.UI.WebControls.Unit(120.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxType5LinkText() As Tordevik.Control.TextBox
            Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
            Me.TextBoxType5LinkText = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "TextBoxType5LinkText"
            ctrl.Width = New System.Web.UI.WebControls.Unit(400.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' The type 5 URL box is a separate control from TextBoxType1LinkUrl, so each ad type posts
        ''' its own link address even though the two rows carry the same label.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxType5LinkUrl() As Tordevik.Control.TextBox
            Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
            Me.TextBoxType5LinkUrl = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "TextBoxType5LinkUrl"
            ctrl.Width = New System.Web.UI.WebControls.Unit(400.0R, System.Web.UI.WebControls.UnitType.Pixel)
            Return ctrl
        End Function

        ''' <summary>
        ''' Mirrors the type 1 current-window item. A separate ListItem instance is built for each
        ''' list, so choosing a target in one list leaves the other list's selection unchanged.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlType5TargetCurrentItem() As System.Web.UI.WebControls.ListItem
            Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
            item.Value = ""
            item.Text = "当前窗口"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlType5TargetNewItem() As System.Web.UI.WebControls.ListItem
            Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
            item.Value = "_blank"
            item.Selected = True
            item.Text = "新窗口"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlType5TargetItems(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim currentItem As System.Web.UI.WebControls.ListItem = Me.__BuildControlType5TargetCurrentItem()
            __ctrl.Add(currentItem)
            Dim newItem As System.Web.UI.WebControls.ListItem = Me.__BuildControlType5TargetNewItem()
            __ctrl.Add(newItem)
        End Sub

        ''' <summary>
        ''' Type 5 target list, with the same layout and the same two items as the type 1 list. Its
        ''' default is likewise "_blank".
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRadioButtonListType5Target() As System.Web.UI.WebControls.RadioButtonList
            Dim ctrl As System.Web.UI.WebControls.RadioButtonList = New System.Web.UI.WebControls.RadioButtonList()
            Me.RadioButtonListType5Target = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadioButtonListType5Target"
            ctrl.RepeatDirection = System.Web.UI.WebControls.RepeatDirection.Horizontal
            ctrl.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
            Me.__BuildControlType5TargetItems(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Description box for text ads: a textarea 90% as wide as its cell and 80px tall, shorter
        ''' than the 200px code box.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlTextBoxType5Description() As Tordevik.Control.TextBox
            Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
            Me.TextBoxType5Description = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "TextBoxType5Description"
            ctrl.Width = New System.Web.UI.WebControls.Unit(90.0R, System.Web.UI.WebControls.UnitType.Percentage)
            ctrl.Height = New System.Web.UI.WebControls.Unit(80.0R, System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.TextMode = System.Web.UI.WebControls.TextBoxMode.MultiLine
            Return ctrl
        End Function

        ''' <summary>
        ''' Uses the same "1" and "0" string values as the type 1 counting list, so both lists can
        ''' be read the same way.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlType5ClickStatOnItem() As System.Web.UI.WebControls.ListItem
            Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
            item.Value = "1"
            item.Selected = True
            item.Text = "统计点击次数"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlType5ClickStatOffItem() As System.Web.UI.WebControls.ListItem
            Dim item As System.Web.UI.WebControls.ListItem = New System.Web.UI.WebControls.ListItem()
            item.Value = "0"
            item.Text = "不统计点击次数"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlType5ClickStatItems(ByVal __ctrl As System.Web.UI.WebControls.ListItemCollection)
            Dim onItem As System.Web.UI.WebControls.ListItem = Me.__BuildControlType5ClickStatOnItem()
            __ctrl.Add(onItem)
            Dim offItem As System.Web.UI.WebControls.ListItem = Me.__BuildControlType5ClickStatOffItem()
            __ctrl.Add(offItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlRadioButtonListType5EnableClickStat() As System.Web.UI.WebControls.RadioButtonList
            ' Click counting list for text ads. It starts on "1" like the image ad list, and each
            ' list posts its own choice.
            Dim ctrl As System.Web.UI.WebControls.RadioButtonList = New System.Web.UI.WebControls.RadioButtonList()
            Me.RadioButtonListType5EnableClickStat = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadioButtonListType5EnableClickStat"
            ctrl.RepeatDirection = System.Web.UI.WebControls.RepeatDirection.Horizontal
            ctrl.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
            Me.__BuildControlType5ClickStatItems(ctrl.Items)
            Return ctrl
        End Function

        ''' <summary>
        ''' Start date box. It is a standard TextBox rather than the type used for most fields. No
        ''' validator container targets it, so the start date is checked only through validateDate,
        ''' which runs from the end date's container.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtStartDate() As System.Web.UI.WebControls.TextBox
            Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            Me.txtStartDate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtStartDate"
            ctrl.Width = New System.Web.UI.WebControls.Unit(180.0R, System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.CssClass = "Wdate"
            ' The date picker opens on focus with typing disabled (readOnly:true) and no clear
            ' button. The value therefore always follows yyyy-MM-dd HH:mm:ss once a date is
            ' picked. validateDate depends on this fixed format.
            CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "WdatePicker({isShowClear:false,readOnly:true,dateFmt:'yyyy-MM-dd HH:mm:ss'})")
            Return ctrl
        End Function

        ''' <summary>
        ''' End date box. It shares width, CSS class and picker settings with the start date and is
        ''' the input that ValidatorContainer5 targets.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtExpireDate() As System.Web.UI.WebControls.TextBox
            Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            Me.txtExpireDate = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtExpireDate"
            ctrl.Width = New System.Web.UI.WebControls.Unit(180.0R, System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.CssClass = "Wdate"
            ' Same picker settings as the start date. The two must keep the same dateFmt for
            ' validateDate's string comparison to mean date order.
            CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "WdatePicker({isShowClear:false,readOnly:true,dateFmt:'yyyy-MM-dd HH:mm:ss'})")
            Return ctrl
        End Function

        ''' <summary>
        ''' An empty span placed after the two date boxes. This class puts no content in it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtExpireDateTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            Me.txtExpireDateTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtExpireDateTip"
            Return ctrl
        End Function

        ''' <summary>
        ''' ClientFunction holds the name of the script function validateDate that __RenderContent2
        ''' writes into the page. The validator stores only that name, so renaming either side
        ''' without the other breaks the link.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlExpireDateValidator() As Tordevik.Control.Validator.CustomClientValidator
            Dim validator As Tordevik.Control.Validator.CustomClientValidator = New Tordevik.Control.Validator.CustomClientValidator()
            validator.ErrorMessage = "结束日期必须大于开始日期。"
            validator.ClientFunction = "validateDate"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlExpireDateValidators(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.CustomClientValidator = Me.__BuildControlExpireDateValidator()
            __ctrl.Add(validator)
        End Sub

        ''' <summary>
        ''' Container for the date check. It is attached to the end date box and reports to the same
        ''' summary as the name and price containers.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlValidatorContainer5() As Tordevik.Control.Validator.ValidatorContainer
            Dim ctrl As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
            Me.ValidatorContainer5 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Nullable = False
            ctrl.ID = "ValidatorContainer5"
            ctrl.ControlToValidate = "txtExpireDate"
            ctrl.ContainerId = "sumSiteSetting"
            Me.__BuildControlExpireDateValidators(ctrl.Validators)
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlchkIsEnable() As System.Web.UI.WebControls.CheckBox
            Dim ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
            Me.chkIsEnable = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkIsEnable"
            ' New and reloaded forms start with the ad enabled unless the saved values are written
            ' over this default.
            ctrl.Checked = True
            ctrl.Text = "启用广告"
            Return ctrl
        End Function

        ''' <summary>
        ''' View counting starts checked, like the enable box. A checkbox posts nothing when
        ''' unchecked, and the control reads that absence as Checked = False on postback.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlCheckBoxStatViewCount() As System.Web.UI.WebControls.CheckBox
            Dim ctrl As System.Web.UI.WebControls.CheckBox = New System.Web.UI.WebControls.CheckBox()
            Me.CheckBoxStatViewCount = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "CheckBoxStatViewCount"
            ctrl.Checked = True
            ctrl.Text = "统计显示次数"
            Return ctrl
        End Function

        ''' <summary>
        ''' Price box, 85px wide. Its text reaches server code as a string, so the default "0" or
        ''' any typed value must be parsed before it is used as a number.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtPrice() As Tordevik.Control.TextBox
            Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
            Me.txtPrice = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtPrice"
            ' Price input is limited to 11 characters. The default text is "0".
            ctrl.MaxLength = 11
            ctrl.Width = New System.Web.UI.WebControls.Unit(85.0R, System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.Text = "0"
            Return ctrl
        End Function

        ''' <summary>
        ''' Weight box for display order. Its MaxLength of 50 is much more than its 50px width
        ''' shows, so longer input scrolls inside the box.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtShowOrder() As Tordevik.Control.TextBox
            Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
            Me.txtShowOrder = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtShowOrder"
            ctrl.MaxLength = 50
            ctrl.Width = New System.Web.UI.WebControls.Unit(50.0R, System.Web.UI.WebControls.UnitType.Pixel)
            ' The weight defaults to "1". The label on the page says a weight of 0 keeps the ad
            ' from being shown.
            ctrl.Text = "1"
            Return ctrl
        End Function

        ''' <summary>
        ''' An empty span placed after the weight box. This class adds nothing to it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtPriceTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            Me.txtPriceTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtPriceTip"
            Return ctrl
        End Function

        ''' <summary>
        ''' The ClientFunction string must match the name of the script function func, which
        ''' __RenderContent2 writes after the price controls.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlPriceValidator() As Tordevik.Control.Validator.CustomClientValidator
            Dim validator As Tordevik.Control.Validator.CustomClientValidator = New Tordevik.Control.Validator.CustomClientValidator()
            validator.ClientFunction = "func"
            validator.ErrorMessage = "信息填写有误请检查。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlPriceValidators(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.CustomClientValidator = Me.__BuildControlPriceValidator()
            __ctrl.Add(validator)
        End Sub

        ''' <summary>
        ''' Container for the price row's check. It targets txtPrice and reports to sumSiteSetting,
        ''' like the other two containers.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlValidatorContainer3() As Tordevik.Control.Validator.ValidatorContainer
            Dim ctrl As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
            Me.ValidatorContainer3 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.Nullable = False
            ctrl.ID = "ValidatorContainer3"
            ctrl.ControlToValidate = "txtPrice"
            ctrl.ContainerId = "sumSiteSetting"
            Me.__BuildControlPriceValidators(ctrl.Validators)
            Return ctrl
        End Function

        ''' <summary>
        ''' Save button. No click handler is attached in this class. Its text contains a space
        ''' between the two characters, and that spacing shows on the button.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlbtnSave() As Tordevik.Control.Button
            Dim ctrl As Tordevik.Control.Button = New Tordevik.Control.Button()
            Me.btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnSave"
            ' The save button runs the client validators. The back button below sets this to
            ' False, so leaving the page is not blocked by an empty name or a bad date.
            ctrl.EnableClientValidate = True
            ctrl.Text = "提 交"
            Return ctrl
        End Function

        ''' <summary>
        ''' Back button, built like the save button but with client validation turned off. It
        ''' renders right after the save button, at index 35.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlbtnBack() As Tordevik.Control.Button
            Dim ctrl As Tordevik.Control.Button = New Tordevik.Control.Button()
            Me.btnBack = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnBack"
            ctrl.EnableClientValidate = False
            ctrl.Text = "返 回"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlvalPosition() As System.Web.UI.WebControls.TextBox
            Dim ctrl As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            Me.valPosition = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "valPosition"
            ' Kept as a TextBox hidden by inline style rather than a HiddenField.
            ' selectDataCallBack writes the selected position IDs into it through its ClientID,
            ' and it posts back with the form.
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return ctrl
        End Function

        ''' <summary>
        ''' Site ID field. When the position picker opens, its element, looked up by ClientID, is
        ''' passed as the last argument to showSelectAdPostion.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlhidSiteID() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As System.Web.UI.WebControls.HiddenField = New System.Web.UI.WebControls.HiddenField()
            Me.hidSiteID = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hidSiteID"
            Return ctrl
        End Function

        ''' <summary>
        ''' Summary control with ID sumSiteSetting, the target named by each ValidatorContainer's
        ''' ContainerId. It is added last and rendered last, outside the form's wrapper divs.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlsumSiteSetting() As Tordevik.Control.Validator.ValidatorSummary
            Dim ctrl As Tordevik.Control.Validator.ValidatorSummary = New Tordevik.Control.Validator.ValidatorSummary()
            Me.sumSiteSetting = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "sumSiteSetting"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the "content" region. Each control is created by its builder and appended in
        ''' exactly the order __RenderContent2 later looks it up by index. The container's own
        ''' rendering is then replaced, so this method and __RenderContent2 must agree on both the
        ''' count and the order of controls.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            ' This first builder call also assigns txtName, so from here on the inherited member
            ' refers to this instance.
            Dim ctlTxtName As Tordevik.Control.TextBox = Me.__BuildControltxtName()
            Dim parser As IParserAccessor = __ctrl
            ' Index 0. Every line below takes the next index. Inserting, removing or moving a
            ' control here shifts all later indexes, and __RenderContent2 must change to match.
            parser.AddParsedSubObject(ctlTxtName)
            Dim ctlHiddenFieldAdsType As System.Web.UI.WebControls.HiddenField = Me.__BuildControlHiddenFieldAdsType()
            parser.AddParsedSubObject(ctlHiddenFieldAdsType)
            Dim ctlTxtNameTip As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtNameTip()
            parser.AddParsedSubObject(ctlTxtNameTip)
            Dim ctlValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer1()
            parser.AddParsedSubObject(ctlValidatorContainer1)
            Dim ctlType1ImageUrl As Tordevik.Control.TextBox = Me.__BuildControlTextBoxType1ImageUrl()
            parser.AddParsedSubObject(ctlType1ImageUrl)
            Dim ctlType1Width As Tordevik.Control.TextBox = Me.__BuildControlTextBoxType1Width()
            parser.AddParsedSubObject(ctlType1Width)
            Dim ctlType1Height As Tordevik.Control.TextBox = Me.__BuildControlTextBoxType1Height()
            parser.AddParsedSubObject(ctlType1Height)
            Dim ctlType1LinkUrl As Tordevik.Control.TextBox = Me.__BuildControlTextBoxType1LinkUrl()
            parser.AddParsedSubObject(ctlType1LinkUrl)
            Dim ctlType1Target As System.Web.UI.WebControls.RadioButtonList = Me.__BuildControlRadioButtonListType1Target()
            parser.AddParsedSubObject(ctlType1Target)
            Dim ctlType1Tooltip As Tordevik.Control.TextBox = Me.__BuildControlTextBoxType1Tooltip()
            parser.AddParsedSubObject(ctlType1Tooltip)
            Dim ctlType1TooltipTip As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControlTextBoxType1TooltipTip()
            parser.AddParsedSubObject(ctlType1TooltipTip)
            Dim ctlType1EnableClickStat As System.Web.UI.WebControls.RadioButtonList = Me.__BuildControlRadioButtonListType1EnableClickStat()
            parser.AddParsedSubObject(ctlType1EnableClickStat)
            Dim ctlType2FlashUrl As Tordevik.Control.TextBox = Me.__BuildControlTextBoxType2FlashUrl()
            parser.AddParsedSubObject(ctlType2FlashUrl)
            Dim ctlType2Width As Tordevik.Control.TextBox = Me.__BuildControlTextBoxType2Width()
            parser.AddParsedSubObject(ctlType2Width)
            Dim ctlType2Height As Tordevik.Control.TextBox = Me.__BuildControlTextBoxType2Height()
            parser.AddParsedSubObject(ctlType2Height)
            Dim ctlType3Code As Tordevik.Control.TextBox = Me.__BuildControlTextBoxType3Code()
            parser.AddParsedSubObject(ctlType3Code)
            Dim ctlType4Url As Tordevik.Control.TextBox = Me.__BuildControlTextBoxType4Url()
            parser.AddParsedSubObject(ctlType4Url)
            Dim ctlType4Width As Tordevik.Control.TextBox = Me.__BuildControlTextBoxType4Width()
            parser.AddParsedSubObject(ctlType4Width)
            Dim ctlType4Height As Tordevik.Control.TextBox = Me.__BuildControlTextBoxType4Height()
            parser.AddParsedSubObject(ctlType4Height)
            Dim ctlType5LinkText As Tordevik.Control.TextBox = Me.__BuildControlTextBoxType5LinkText()
            parser.AddParsedSubObject(ctlType5LinkText)
            Dim ctlType5LinkUrl As Tordevik.Control.TextBox = Me.__BuildControlTextBoxType5LinkUrl()
            parser.AddParsedSubObject(ctlType5LinkUrl)
            Dim ctlType5Target As System.Web.UI.WebControls.RadioButtonList = Me.__BuildControlRadioButtonListType5Target()
            parser.AddParsedSubObject(ctlType5Target)
            Dim ctlType5Description As Tordevik.Control.TextBox = Me.__BuildControlTextBoxType5Description()
            parser.AddParsedSubObject(ctlType5Description)
            Dim ctlType5EnableClickStat As System.Web.UI.WebControls.RadioButtonList = Me.__BuildControlRadioButtonListType5EnableClickStat()
            parser.AddParsedSubObject(ctlType5EnableClickStat)
            ' Indexes 24 and 25 are the two date boxes, added one after the other so the render
            ' step can write the end date label between them.
            Dim ctlStartDate As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtStartDate()
            parser.AddParsedSubObject(ctlStartDate)
            Dim ctlExpireDate As System.Web.UI.WebControls.TextBox = Me.__BuildControltxtExpireDate()
            parser.AddParsedSubObject(ctlExpireDate)
            Dim ctlExpireDateTip As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtExpireDateTip()
            parser.AddParsedSubObject(ctlExpireDateTip)
            Dim ctlValidatorContainer5 As Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer5()
            parser.AddParsedSubObject(ctlValidatorContainer5)
            Dim ctlIsEnable As System.Web.UI.WebControls.CheckBox = Me.__BuildControlchkIsEnable()
            parser.AddParsedSubObject(ctlIsEnable)
            Dim ctlStatViewCount As System.Web.UI.WebControls.CheckBox = Me.__BuildControlCheckBoxStatViewCount()
            parser.AddParsedSubObject(ctlStatViewCount)
            Dim ctlPrice As Tordevik.Control.TextBox = Me.__BuildControltxtPrice()
            parser.AddParsedSubObject(ctlPrice)
            Dim ctlShowOrder As Tordevik.Control.TextBox = Me.__BuildControltxtShowOrder()
            parser.AddParsedSubObject(ctlShowOrder)
            Dim ctlPriceTip As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtPriceTip()
            parser.AddParsedSubObject(ctlPriceTip)
            Dim ctlValidatorContainer3 As Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer3()
            parser.AddParsedSubObject(ctlValidatorContainer3)
            Dim ctlSave As Tordevik.Control.Button = Me.__BuildControlbtnSave()
            parser.AddParsedSubObject(ctlSave)
            Dim ctlBack As Tordevik.Control.Button = Me.__BuildControlbtnBack()
            parser.AddParsedSubObject(ctlBack)
            Dim ctlValPosition As System.Web.UI.WebControls.TextBox = Me.__BuildControlvalPosition()
            parser.AddParsedSubObject(ctlValPosition)
            Dim ctlSiteID As System.Web.UI.WebControls.HiddenField = Me.__BuildControlhidSiteID()
            parser.AddParsedSubObject(ctlSiteID)
            Dim ctlSummary As Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsumSiteSetting()
            ' Index 38, the last control. It must stay in step with the final Controls(38) call in
            ' __RenderContent2.
            parser.AddParsedSubObject(ctlSummary)
            ' Replaces the container's normal child rendering. Only what __RenderContent2 writes
            ' reaches the output, so a control added above but never rendered there does not
            ' appear.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent2))
        End Sub

        ''' <summary>
        ''' Writes the content area's HTML with each control rendered at its place by index. Scripts
        ''' embed ClientID values instead of server IDs because the master page changes the IDs seen
        ''' in the browser.
        ''' </summary>
        Private Sub __RenderContent2(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            ' Loads cms.js from two levels up, relative to the page URL. The page-level helpers
            ' for picking positions and images are called from the markup here.
            __w.Write(vbCrLf & vbCrLf & "    <script src=""../../js/cms.js"" type=""text/javascript""></script>" & vbCrLf & vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & vbCrLf & "        var guids = """";" & vbCrLf & vbCrLf & "        function selectDataCallBack() {" & vbCrLf & "            var guids = Tordevik.Select.getTreeIDArray(""tblAdPosition"", true, true);" & vbCrLf & "            $(""#")
            ' selectDataCallBack collects IDs with Tordevik.Select.getTreeIDArray from the element
            ' tblAdPosition and stores them in the hidden valPosition box. The ClientID is written
            ' between "#" and the closing quote, so the selector finds that box by its browser ID.
            __w.Write(Me.valPosition.ClientID)
            ' showADPostion calls showSelectAdPostion with a title string, the callback name
            ' okPosition and two empty strings. Its last argument is the element that $get returns
            ' for the site ID field, whose ClientID is written next.
            __w.Write(""").val(guids);" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        function showADPostion() {" & vbCrLf & "            showSelectAdPostion('选择广告位', 'okPosition', """", """", $get(""")
            __w.Write(Me.hidSiteID.ClientID)
            ' okPosition concatenates each item's Id followed by a comma, so the result ends with
            ' a trailing comma. For data [{Id:"a"},{Id:"b"}] guids becomes "a,b,". With null or
            ' empty data it stays "".
            __w.Write("""));" & vbCrLf & "        }" & vbCrLf & "        function okPosition(data) {" & vbCrLf & "            guids = """";" & vbCrLf & "            if (data) {" & vbCrLf & "                for (var i = 0; i < data.length; i++) {" & vbCrLf & "                    var obj = {};" & vbCrLf & "                    obj = data[i];" & vbCrLf & "                    guids += obj.Id + ',';" & vbCrLf & "                }" & vbCrLf & "            }" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf & "    <div class=""iFrameDivBody"" id=""showCostRange"">" & vbCrLf & "        <div class=""bodysetting"">" & vbCrLf & "            <div class=""textSetting"">" & vbCrLf & "            <table border=""0"" align=""center"" cellpadding=""0"" cellspacing=""1"" class=""tabForm1"" width=""100%"">" & vbCrLf & "            <thead>" & vbCrLf & "                <tr>" & vbCrLf & "                    <th colspan=""2"">" & vbCrLf & "                        基本信息" & vbCrLf & "                    </th>" & vbCrLf & "                </tr>" & vbCrLf & "            </thead>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    广告名称" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            ' Indexes 0 to 3 are the name box, the ad type hidden field, the name tip span and the
            ' name validator container, in that order.
            parameterContainer.Controls(0).RenderControl(__w)
            ' The hidden ad type field is rendered right after the name box with no whitespace
            ' between them. A hidden input takes no space, so the name row's layout does not
            ' change.
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(2).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(3).RenderControl(__w)
            ' Each type-specific row carries an adstype attribute and starts hidden with display:
            ' none. These rows stay invisible until a script changes their style.
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr adstype=""1"" style=""display: none"">" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    图片地址" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            ' Indexes 4 to 11 are the type 1 image fields: image URL, width, height, link URL,
            ' target, tooltip, tooltip hint and click counting.
            parameterContainer.Controls(4).RenderControl(__w)
            ' The button image path ../images/s.gif resolves from ~/admin/Advertisement/ to
            ' ~/admin/images/s.gif. Clicking it passes the target box's ClientID as a quoted
            ' string to selectImageFile.
            __w.Write(vbCrLf & "                    <img alt=""点击上传或选择图片"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectImageFile('")
            ' The image picker button fills the type 1 image URL box, found by its rendered
            ' ClientID.
            __w.Write(Me.TextBoxType1ImageUrl.ClientID)
            __w.Write("')"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr adstype=""1"" style=""display: none"">" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    图片尺寸" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    宽度：")
            ' Indexes 5 and 6, the image width and height boxes, share one row, each placed after
            ' its own label text.
            parameterContainer.Controls(5).RenderControl(__w)
            __w.Write(vbCrLf & "                    高度：")
            parameterContainer.Controls(6).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr adstype=""1"" style=""display: none"">" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    链接地址" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(7).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr adstype=""1"" style=""display: none"">" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    链接目标" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(8).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr adstype=""1"" style=""display: none"">" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    链接提示" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(9).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(10).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr adstype=""1"" style=""display: none"">" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    点击统计" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            ' Index 11, click counting for image ads, closes the type 1 rows. The next row starts
            ' the adstype="2" group.
            parameterContainer.Controls(11).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr adstype=""2"" style=""display: none"">" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    Flash地址" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            ' Indexes 12 to 14 are the Flash URL, width and height. The picker button fills the
            ' Flash URL box by its ClientID.
            parameterContainer.Controls(12).RenderControl(__w)
            ' Same picker call as in the image row, but it is passed the Flash URL box's ClientID,
            ' so the chosen file goes into the type 2 field.
            __w.Write(vbCrLf & "                    <img alt=""点击上传或选择Flash媒体"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectImageFile('")
            __w.Write(Me.TextBoxType2FlashUrl.ClientID)
            __w.Write("')"" />" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr adstype=""2"" style=""display: none"">" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    动画尺寸" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    宽度：")
            parameterContainer.Controls(13).RenderControl(__w)
            __w.Write(vbCrLf & "                    高度：")
            parameterContainer.Controls(14).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr adstype=""4"" style=""display: none"">" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    节点代码" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            ' Indexes 15 to 18 are rendered inside rows tagged adstype="4": the code box, then the
            ' iframe URL, width and height.
            parameterContainer.Controls(15).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr adstype=""4"" style=""display: none"">" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    iframe地址" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(16).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr adstype=""4"" style=""display: none"">" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    iframe尺寸" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    宽度：")
            parameterContainer.Controls(17).RenderControl(__w)
            __w.Write(vbCrLf & "                    高度：")
            parameterContainer.Controls(18).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr adstype=""5"" style=""display: none"">" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    链接文本" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            ' Indexes 19 to 23 are the type 5 text link fields: link text, URL, target,
            ' description and click counting.
            parameterContainer.Controls(19).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr adstype=""5"" style=""display: none"">" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    链接地址" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(20).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr adstype=""5"" style=""display: none"">" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    链接目标" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(21).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr adstype=""5"" style=""display: none"">" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    说明文本" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(22).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr adstype=""5"" style=""display: none"">" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    点击统计" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            ' Index 23 closes the type 5 rows. The rows after it have no adstype attribute and no
            ' display style, so they are visible from the start.
            parameterContainer.Controls(23).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td width=""13%"" class=""textright"">" & vbCrLf & "                    时效" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    开始日期&nbsp;")
            ' Indexes 24 to 27 are the start date, expire date, expire date tip span and the date
            ' validator container.
            parameterContainer.Controls(24).RenderControl(__w)
            __w.Write(vbCrLf & "                    &nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;结束日期&nbsp;" & vbCrLf & "                    ")
            ' Index 25, the end date box, follows the start date after a run of non-breaking
            ' spaces and its label.
            parameterContainer.Controls(25).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(26).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            ' Index 27 is the date validator container. The validateDate script it calls is
            ' written right after it, inside the same table cell.
            parameterContainer.Controls(27).RenderControl(__w)
            ' validateDate looks up both dates by ClientID each time it runs, so it reads whatever
            ' the picker last wrote, not the values the page loaded with.
            __w.Write(vbCrLf & vbCrLf & "                    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "                        function validateDate() {" & vbCrLf & "                            var expireDate = $get(""")
            __w.Write(Me.txtExpireDate.ClientID)
            __w.Write(""").value;" & vbCrLf & "                            var startDate = $get(""")
            __w.Write(Me.txtStartDate.ClientID)
            ' Comparing the two strings works as date order only because both use the zero-padded,
            ' fixed-width yyyy-MM-dd HH:mm:ss format. Every field lines up and "09" sorts before
            ' "10" just as 9 comes before 10. An empty end date passes, and an end equal to the
            ' start fails because of <=.
            __w.Write(""").value;" & vbCrLf & "                            if (expireDate != '' && expireDate <= startDate) {" & vbCrLf & "                                return false; ;" & vbCrLf & "                            } else {" & vbCrLf & "                                return true;" & vbCrLf & "                            }" & vbCrLf & "                        }" & vbCrLf & "                    </script>" & vbCrLf & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            ' Indexes 28 to 33 are the enable box, the view counting box, price, weight, the price
            ' tip span and the price validator container.
            parameterContainer.Controls(28).RenderControl(__w)
            __w.Write("&nbsp;" & vbCrLf & "                    ")
            ' Index 29 is the view counting checkbox. It is followed by the price label, then
            ' index 30, the price box, with a unit label after it.
            parameterContainer.Controls(29).RenderControl(__w)
            __w.Write("&nbsp;价格&nbsp;")
            parameterContainer.Controls(30).RenderControl(__w)
            __w.Write("元 &nbsp;&nbsp;权重&nbsp;")
            parameterContainer.Controls(31).RenderControl(__w)
            __w.Write("权重为0则不显示" & vbCrLf & "                    ")
            parameterContainer.Controls(32).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(33).RenderControl(__w)
            ' func gets the price, weight and ad type elements through $get by ClientID. The
            ' variables hold the elements themselves, not their values.
            __w.Write(vbCrLf & vbCrLf & "                    <script language=""javascript"" type=""text/javascript"">" & vbCrLf & "                        function func() {" & vbCrLf & "                            var price = $get(""")
            __w.Write(Me.txtPrice.ClientID)
            __w.Write(""");" & vbCrLf & "                            var sort = $get(""")
            __w.Write(Me.txtShowOrder.ClientID)
            __w.Write(""");" & vbCrLf & "                            var type = $get(""")
            __w.Write(Me.HiddenFieldAdsType.ClientID)
            ' Only the ad type is checked here. If HiddenFieldAdsType is empty, the tip is shown
            ' and false stops the submit.
            __w.Write(""");" & vbCrLf & "                            if (type.value == '') {" & vbCrLf & "                                Tordevik.Web.Help.showTips('请选择广告类型！');" & vbCrLf & "                                return false;" & vbCrLf & "                            }" & vbCrLf & "                            return true;" & vbCrLf & "                        }" & vbCrLf & "                    </script>" & vbCrLf & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            </table>" & vbCrLf & "            </div>" & vbCrLf & "            ")
            ' Indexes 34 and 35 are the save and back buttons, rendered after the form table.
            parameterContainer.Controls(34).RenderControl(__w)
            __w.Write(vbCrLf & "            ")
            ' Index 35, the back button, is the last control inside the wrapper divs, which close
            ' right after it.
            parameterContainer.Controls(35).RenderControl(__w)
            __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
            ' Indexes 36 to 38 are valPosition, hidSiteID and the validator summary. They sit
            ' outside the two wrapper divs.
            parameterContainer.Controls(36).RenderControl(__w)
            __w.Write(vbCrLf & "    ")
            parameterContainer.Controls(37).RenderControl(__w)
            __w.Write(vbCrLf & "    ")
            parameterContainer.Controls(38).RenderControl(__w)
            ' The trailing line break ends the content region. The container writes nothing else,
            ' because this delegate replaced its child rendering.
            __w.Write(vbCrLf)
        End Sub

        ''' <summary>
        ''' Sets the page-level properties and registers the two content templates. The templates
        ''' are only stored here. Their builder methods run later, when the master page instantiates
        ''' its content placeholders.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As admin_advertisement_updatead_aspx)
            ' The master page path is relative to this page's folder. It must match the
            ' MasterPageFile in the @Page directive.
            __ctrl.MasterPageFile = "../form.master"
            ' The title is a fixed string set during tree building, so code in the inherited class
            ' that runs later in the life cycle can still replace it.
            __ctrl.Title = "无标题页"
            ' Culture is set up before the content templates are registered and built.
            Me.InitializeCulture()
            ' The names "navigator" and "content" must match ContentPlaceHolder IDs in the master
            ' page, or the page fails to load.
            Me.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            ' Adds the line breaks between the markup's top-level elements to the page as literal
            ' controls.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Called from ProcessRequest as the page starts its life cycle, so every control and
        ''' inherited member above exists before any Init or Load handler in the inherited class
        ''' runs.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The control tree is built right after the base initialization and before the shared
            ' dependencies are attached to this instance.
            Me.__BuildControlTree(Me)
            ' Passes the shared list built in the constructor. The constructor always finishes
            ' before this instance method can be called, so the list has already been filled,
            ' unless building it threw.
            Me.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        ''' <summary>
        ''' Returns a fixed integer rather than computing one, so every instance of this page
        ''' reports the same value.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1123693793
        End Function

        ''' <summary>
        ''' Hands the request directly to the base Page handler, which runs the whole page life
        ''' cycle, FrameworkInitialize above included.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
