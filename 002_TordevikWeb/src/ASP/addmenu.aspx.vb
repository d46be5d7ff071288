' Builds the admin page for adding a menu entry. A breadcrumb goes into the master page's
' "navigator" placeholder, and a form with menu name, parent name, menu type, display order,
' state, link URL, link target and two icon paths goes into its "content" placeholder.
' FrameworkInitialize points the page at a string resource read once per type, then builds the
' control tree. Each __BuildControl function creates one control, stores it in the base-class
' field of the same name and returns it to a content builder. __RenderContent2 then writes markup
' around those children by index, so the order in which __BuildControlContent2 adds them is a
' contract between the two methods.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace Global.ASP
    ''' <summary>
    ''' Inherits the addmenu page logic (btnOk_Click, btnReturn_Click and the control fields) and
    ''' supplies its control tree and rendering; IRequiresSessionState gives its requests read/write
    ''' session access.
    ''' </summary>
    Public Class admin_menu_addmenu_aspx
        Inherits Global.Tordevik.Web.Manage.[Module].addmenu
        Implements Global.System.Web.SessionState.IRequiresSessionState, Global.System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across every instance of this page type, so the resource read and dependency list
        ''' below happen once, not per request.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the string resource that WriteUTF8ResourceString reads from by offset and length
        ''' in __RenderContent2.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of files this page depends on, attached to each instance in
        ''' FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, since the base page uses this path to resolve relative URLs
            ' such as the master page file.
            MyBase.AppRelativeVirtualPath = "~/admin/Menu/addmenu.aspx"
            If Not __initialized Then
                ' Read before __initialized is set, so __stringResource is ready by the time
                ' FrameworkInitialize calls SetStringResourcePointer on it.
                __stringResource = MyBase.ReadStringResource()
                ' VB array bounds are inclusive, so New String(3) gives four slots, 0 to 3, one
                ' per dependency file below.
                Dim dependencies As String() = New String(3) {}
                ' The page itself, both master pages in its chain and the footer user control; a
                ' change to any of them marks this page as out of date.
                dependencies(0) = "~/admin/Menu/addmenu.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                ' Set last, so a constructor that throws before this line leaves the one-time
                ' setup to run again on the next instance.
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Returns the request's profile typed as DefaultProfile; the cast fails at run time if the
        ''' configured profile is of another type.
        ''' </summary>
        Protected ReadOnly Property Profile As Global.System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Gives page code direct access to the HttpApplication serving the current request.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance As Global.System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControlmenuManage() As HtmlAnchor
            ' Builds the breadcrumb link back to the menu management page; its only child is the
            ' literal "菜单管理" text.
            Dim anchor As HtmlAnchor = New HtmlAnchor()
            ' Stores the anchor in the inherited field, so code in the base class can reach it by
            ' name after the tree is built.
            menuManage = anchor
            anchor.TemplateControl = Me
            anchor.ID = "menuManage"
            anchor.HRef = "moduleright.aspx"
            ' AddParsedSubObject through IParserAccessor adds the literal as a child, as if it had
            ' been parsed from markup inside the tag.
            Dim parser As IParserAccessor = anchor
            parser.AddParsedSubObject(New LiteralControl("菜单管理"))
            Return anchor
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlshowAddMenu() As HtmlGenericControl
            ' Empty breadcrumb span apart from whitespace; its ID lets base-class code fill in the
            ' current step's text.
            Dim span As HtmlGenericControl = New HtmlGenericControl("span")
            showAddMenu = span
            span.TemplateControl = Me
            span.ID = "showAddMenu"
            Dim parser As IParserAccessor = span
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Return span
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(__ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt; "))
            Dim manageAnchor As HtmlAnchor = __BuildControlmenuManage()
            parser.AddParsedSubObject(manageAnchor)
            parser.AddParsedSubObject(New LiteralControl(" &gt; "))
            Dim addMenuSpan As HtmlGenericControl = __BuildControlshowAddMenu()
            parser.AddParsedSubObject(addMenuSpan)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtMenuName() As Global.Tordevik.Control.TextBox
            ' Text box for the menu name; ApplyStyleSheetSkin applies any theme skin before the ID
            ' and other properties are set here.
            Dim box As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
            txtMenuName = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtMenuName"
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtMenuNameTip() As HtmlGenericControl
            ' Empty span next to the menu-name box, addressed by its ID for per-field messages.
            Dim span As HtmlGenericControl = New HtmlGenericControl("span")
            txtMenuNameTip = span
            span.TemplateControl = Me
            span.ID = "txtMenuNameTip"
            Return span
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlMenuNameValidator() As Global.Tordevik.Control.Validator.InputStringClientValidator
            ' Rule for the menu name with bounds 0 and 20 and the message "菜单名称不能为空。"; it reaches
            ' a container only through __BuildControlMenuNameValidators.
            Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = New Global.Tordevik.Control.Validator.InputStringClientValidator()
            validator.LowerBound = 0
            validator.UpperBound = 20
            validator.ErrorMessage = "菜单名称不能为空。"
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlMenuNameValidators(__ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = __BuildControlMenuNameValidator()
            __ctrl.Add(validator)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer1() As Global.Tordevik.Control.Validator.ValidatorContainer
            ' Ties the menu-name rule to txtMenuName by its ID string, so renaming that control's
            ' ID also requires changing ControlToValidate.
            Dim container As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer1 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer1"
            ' 150.0R is a Double literal; the container renders 150 pixels wide.
            container.Width = New Unit(150.0R, UnitType.Pixel)
            ' "sumMenu" matches the ID given to the ValidatorSummary built in
            ' __BuildControlsumMenu; all three containers in this file report to that summary.
            container.ContainerId = "sumMenu"
            ' Nullable is False here and on the URL container, but it is left unset on the
            ' display-order container.
            container.Nullable = False
            container.ControlToValidate = "txtMenuName"
            ' Validators are added after ControlToValidate and ContainerId are set, so the rules
            ' join a container that is already fully configured.
            __BuildControlMenuNameValidators(container.Validators)
            Return container
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllabParentName() As Label
            ' Label that shows the parent menu's name; it has no text here, so the base class must
            ' fill it in.
            Dim parentLabel As Label = New Label()
            labParentName = parentLabel
            parentLabel.TemplateControl = Me
            parentLabel.ApplyStyleSheetSkin(Me)
            parentLabel.ID = "labParentName"
            Return parentLabel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlrad_1() As RadioButton
            ' "普通菜单" (normal menu) option, checked by default; its shared GroupName with rad_0
            ' makes the two mutually exclusive in the browser.
            Dim radio As RadioButton = New RadioButton()
            rad_1 = radio
            radio.TemplateControl = Me
            radio.ApplyStyleSheetSkin(Me)
            radio.ID = "rad_1"
            radio.Text = "普通菜单"
            radio.Checked = True
            radio.GroupName = "ModuleType"
            Return radio
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlrad_0() As RadioButton
            ' "附加菜单" (extra menu) option in the same ModuleType group; it starts unchecked, so a
            ' fresh form selects rad_1.
            Dim radio As RadioButton = New RadioButton()
            rad_0 = radio
            radio.TemplateControl = Me
            radio.ApplyStyleSheetSkin(Me)
            radio.ID = "rad_0"
            radio.Text = "附加菜单"
            radio.GroupName = "ModuleType"
            Return radio
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlrad_1Tip() As HtmlGenericControl
            ' Help span that explains the two menu types; IAttributeAccessor sets the raw class
            ' attribute "msgNone " (with its trailing space) exactly as written.
            Dim span As HtmlGenericControl = New HtmlGenericControl("span")
            rad_1Tip = span
            span.TemplateControl = Me
            span.ID = "rad_1Tip"
            CType(span, IAttributeAccessor).SetAttribute("class", "msgNone ")
            Dim parser As IParserAccessor = span
            parser.AddParsedSubObject(New LiteralControl("普通菜单:直接显示在页面的功能菜单，附加菜单:弹出式功能菜单。" & vbCrLf & "                    "))
            Return span
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtShowOrder() As Global.Tordevik.Control.TextBox
            ' Display-order box starts at "0", so an untouched form posts a value that matches the
            ' [0-9]+ pattern below.
            Dim box As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
            txtShowOrder = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtShowOrder"
            box.Text = "0"
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtShowOrderTip() As HtmlGenericControl
            Dim span As HtmlGenericControl = New HtmlGenericControl("span")
            txtShowOrderTip = span
            span.TemplateControl = Me
            span.ID = "txtShowOrderTip"
            Return span
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlShowOrderValidator() As Global.Tordevik.Control.Validator.InputStringClientValidator
            ' Same 0–20 bounds as the name rule, plus the pattern [0-9]+ and the message that the
            ' order must be a number.
            Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = New Global.Tordevik.Control.Validator.InputStringClientValidator()
            validator.LowerBound = 0
            validator.UpperBound = 20
            validator.ErrorMessage = "显示顺序应为数字。"
            validator.Regex = "[0-9]+"
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlShowOrderValidators(__ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = __BuildControlShowOrderValidator()
            __ctrl.Add(validator)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer7() As Global.Tordevik.Control.Validator.ValidatorContainer
            ' Display-order container; its description says a larger number sorts later. Like the
            ' others, it reports to the sumMenu summary.
            Dim container As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer7 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer7"
            container.ContainerId = "sumMenu"
            container.Description = "数字越大越靠后"
            container.ControlToValidate = "txtShowOrder"
            __BuildControlShowOrderValidators(container.Validators)
            Return container
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlradModuleStateYes() As RadioButton
            ' "可用" (available) option, checked by default, in the ModuleState group shared with
            ' radModuleStateNo.
            Dim radio As RadioButton = New RadioButton()
            radModuleStateYes = radio
            radio.TemplateControl = Me
            radio.ApplyStyleSheetSkin(Me)
            radio.ID = "radModuleStateYes"
            radio.Text = "可用"
            radio.Checked = True
            radio.GroupName = "ModuleState"
            Return radio
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlradModuleStateNo() As RadioButton
            ' "不可用" (unavailable) option; only one of the two ModuleState radios can be checked at
            ' a time.
            Dim radio As RadioButton = New RadioButton()
            radModuleStateNo = radio
            radio.TemplateControl = Me
            radio.ApplyStyleSheetSkin(Me)
            radio.ID = "radModuleStateNo"
            radio.Text = "不可用"
            radio.GroupName = "ModuleState"
            Return radio
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDiv1() As HtmlGenericControl
            ' Despite the Div1 ID, this builds a span holding the help text for the state radios.
            Dim span As HtmlGenericControl = New HtmlGenericControl("span")
            Div1 = span
            span.TemplateControl = Me
            span.ID = "Div1"
            CType(span, IAttributeAccessor).SetAttribute("class", "msgNone")
            Dim parser As IParserAccessor = span
            parser.AddParsedSubObject(New LiteralControl("此菜单是否可以显示在页面中 "))
            Return span
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtNavigateUrl() As Global.Tordevik.Control.TextBox
            ' Link URL box widened to 300 pixels to fit long addresses.
            Dim box As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
            txtNavigateUrl = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtNavigateUrl"
            box.Width = New Unit(300.0R, UnitType.Pixel)
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtNavigateUrlTip() As HtmlGenericControl
            Dim span As HtmlGenericControl = New HtmlGenericControl("span")
            txtNavigateUrlTip = span
            span.TemplateControl = Me
            span.ID = "txtNavigateUrlTip"
            Return span
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlNavigateUrlValidator() As Global.Tordevik.Control.Validator.InputStringClientValidator
            ' The URL rule allows up to 200 where the name and order rules allow 20.
            Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = New Global.Tordevik.Control.Validator.InputStringClientValidator()
            validator.LowerBound = 0
            validator.UpperBound = 200
            validator.ErrorMessage = "链接地址不能为空。"
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlNavigateUrlValidators(__ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = __BuildControlNavigateUrlValidator()
            __ctrl.Add(validator)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer2() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim container As Global.Tordevik.Control.Validator.ValidatorContainer = New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer2 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer2"
            container.ContainerId = "sumMenu"
            container.Nullable = False
            container.Description = " 菜单链接的页面地址.如果是外部链接，请使用http://格式"
            container.ControlToValidate = "txtNavigateUrl"
            __BuildControlNavigateUrlValidators(container.Validators)
            Return container
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtTarget() As Global.Tordevik.Control.TextBox
            ' Link target defaults to "mainFrame", the name posted when the user leaves it
            ' unchanged.
            Dim box As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
            txtTarget = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtTarget"
            box.Text = "mainFrame"
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtBigPictureUrl() As Global.Tordevik.Control.TextBox
            ' Large icon path; its ClientID is written into the page script so the file picker can
            ' fill this box.
            Dim box As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
            txtBigPictureUrl = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtBigPictureUrl"
            box.Width = New Unit(300.0R, UnitType.Pixel)
            box.Text = "images/item.gif"
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSmallPictureUrl() As Global.Tordevik.Control.TextBox
            ' Small icon path, targeted by the script's "simall" case through its ClientID.
            Dim box As Global.Tordevik.Control.TextBox = New Global.Tordevik.Control.TextBox()
            txtSmallPictureUrl = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtSmallPictureUrl"
            box.Width = New Unit(300.0R, UnitType.Pixel)
            box.Text = "images/item.gif"
            Return box
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnOk() As Global.Tordevik.Control.Button
            ' Submit button with client validation on, so the sumMenu rules run in the browser
            ' before btnOk_Click posts back.
            Dim button As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
            btnOk = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnOk"
            button.EnableClientValidate = True
            button.Text = "提 交"
            ' Removing before adding leaves exactly one btnOk_Click subscription, even if this
            ' builder runs more than once on the same button.
            RemoveHandler button.Click, AddressOf MyBase.btnOk_Click
            AddHandler button.Click, AddressOf MyBase.btnOk_Click
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnReturn() As Global.Tordevik.Control.Button
            ' Return button with client validation off, so the user can leave even when the form's
            ' fields fail their rules.
            Dim button As Global.Tordevik.Control.Button = New Global.Tordevik.Control.Button()
            btnReturn = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnReturn"
            button.EnableClientValidate = False
            button.Text = "返 回"
            ' Same remove-then-add pattern as btnOk, so btnReturn_Click is subscribed exactly
            ' once.
            RemoveHandler button.Click, AddressOf MyBase.btnReturn_Click
            AddHandler button.Click, AddressOf MyBase.btnReturn_Click
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlsumMenu() As Global.Tordevik.Control.Validator.ValidatorSummary
            ' Summary control that the containers above reach through ContainerId "sumMenu"; the
            ' string and this ID must stay equal.
            Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = New Global.Tordevik.Control.Validator.ValidatorSummary()
            sumMenu = summary
            summary.TemplateControl = Me
            summary.ApplyStyleSheetSkin(Me)
            summary.ID = "sumMenu"
            Return summary
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(__ctrl As Control)
            Dim menuNameBox As Global.Tordevik.Control.TextBox = __BuildControltxtMenuName()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(menuNameBox)
            Dim menuNameTip As HtmlGenericControl = __BuildControltxtMenuNameTip()
            parser.AddParsedSubObject(menuNameTip)
            Dim menuNameContainer As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
            parser.AddParsedSubObject(menuNameContainer)
            Dim parentNameLabel As Label = __BuildControllabParentName()
            parser.AddParsedSubObject(parentNameLabel)
            Dim normalRadio As RadioButton = __BuildControlrad_1()
            parser.AddParsedSubObject(normalRadio)
            Dim extraRadio As RadioButton = __BuildControlrad_0()
            parser.AddParsedSubObject(extraRadio)
            Dim menuTypeTip As HtmlGenericControl = __BuildControlrad_1Tip()
            parser.AddParsedSubObject(menuTypeTip)
            Dim showOrderBox As Global.Tordevik.Control.TextBox = __BuildControltxtShowOrder()
            parser.AddParsedSubObject(showOrderBox)
            Dim showOrderTip As HtmlGenericControl = __BuildControltxtShowOrderTip()
            parser.AddParsedSubObject(showOrderTip)
            Dim showOrderContainer As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer7()
            parser.AddParsedSubObject(showOrderContainer)
            Dim stateYesRadio As RadioButton = __BuildControlradModuleStateYes()
            parser.AddParsedSubObject(stateYesRadio)
            Dim stateNoRadio As RadioButton = __BuildControlradModuleStateNo()
            parser.AddParsedSubObject(stateNoRadio)
            Dim stateTip As HtmlGenericControl = __BuildControlDiv1()
            parser.AddParsedSubObject(stateTip)
            Dim navigateUrlBox As Global.Tordevik.Control.TextBox = __BuildControltxtNavigateUrl()
            parser.AddParsedSubObject(navigateUrlBox)
            Dim navigateUrlTip As HtmlGenericControl = __BuildControltxtNavigateUrlTip()
            parser.AddParsedSubObject(navigateUrlTip)
            Dim navigateUrlContainer As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer2()
            parser.AddParsedSubObject(navigateUrlContainer)
            Dim targetBox As Global.Tordevik.Control.TextBox = __BuildControltxtTarget()
            parser.AddParsedSubObject(targetBox)
            Dim bigPictureBox As Global.Tordevik.Control.TextBox = __BuildControltxtBigPictureUrl()
            parser.AddParsedSubObject(bigPictureBox)
            Dim smallPictureBox As Global.Tordevik.Control.TextBox = __BuildControltxtSmallPictureUrl()
            parser.AddParsedSubObject(smallPictureBox)
            Dim okButton As Global.Tordevik.Control.Button = __BuildControlbtnOk()
            parser.AddParsedSubObject(okButton)
            Dim returnButton As Global.Tordevik.Control.Button = __BuildControlbtnReturn()
            parser.AddParsedSubObject(returnButton)
            Dim summary As Global.Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumMenu()
            parser.AddParsedSubObject(summary)
            ' Replaces the default child rendering with __RenderContent2, which writes the table
            ' markup between the controls it renders.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent2))
        End Sub

        ''' <summary>
        ''' Writes the content area: resource blocks and inline literals make up the table, and each
        ''' Controls(i).RenderControl call places one child built in __BuildControlContent2 at its
        ''' index.
        ''' </summary>
        Private Sub __RenderContent2(__w As HtmlTextWriter, parameterContainer As Control)
            ' Writes a block of markup held in the shared string resource at this offset and
            ' length; the resource pointer must already be set in FrameworkInitialize.
            MyBase.WriteUTF8ResourceString(__w, 341039, 290, False)
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(2).RenderControl(__w)
            ' Closes the menu-name row and opens the "上级菜单" (parent menu) row that holds
            ' labParentName at index 3.
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    上级菜单" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(3).RenderControl(__w)
            ' Another block from the string resource, written between the parent label and the
            ' menu-type radios at indexes 4 and 5.
            MyBase.WriteUTF8ResourceString(__w, 341329, 314, False)
            parameterContainer.Controls(4).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(5).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(6).RenderControl(__w)
            ' Opens the "显示顺序" (display order) row for the box, tip span and container at indexes
            ' 7 to 9.
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    显示顺序" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(7).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(8).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(9).RenderControl(__w)
            ' Opens the "菜单状态" (menu state) row for the two state radios and their help span at
            ' indexes 10 to 12.
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    菜单状态" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(10).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(11).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(12).RenderControl(__w)
            ' Opens the "链接地址" (link URL) row for the URL box, its tip and its container at
            ' indexes 13 to 15.
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    链接地址" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(13).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(14).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(15).RenderControl(__w)
            ' Opens the "链接目标" (link target) row for txtTarget at index 16.
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    链接目标" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(16).RenderControl(__w)
            ' Opens the "大图标" (large icon) row; index 17 is txtBigPictureUrl.
            __w.Write(vbCrLf & "                    " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    大图标" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    ")
            parameterContainer.Controls(17).RenderControl(__w)
            ' A resource block is written between the large-icon box (17) and the small-icon box
            ' (18).
            MyBase.WriteUTF8ResourceString(__w, 341643, 370, False)
            parameterContainer.Controls(18).RenderControl(__w)
            ' The image button calls selectImageFile('simall'), which the script below routes to
            ' the small-icon box; the text then closes the table and opens the submit wrapper for
            ' the two buttons.
            __w.Write(vbCrLf & "                    <img alt=""请选择关键字。"" src=""../images/s.gif"" class=""readBtn"" onclick=""selectImageFile('simall')"" />" & vbCrLf & "                   " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
            parameterContainer.Controls(19).RenderControl(__w)
            __w.Write(vbCrLf & "            ")
            parameterContainer.Controls(20).RenderControl(__w)
            ' Closes the wrappers; index 21 then places the validator summary after the form.
            __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
            parameterContainer.Controls(21).RenderControl(__w)
            ' Opens a client script whose switch maps "simall" and "big" to showSelectFileDialog
            ' calls; each call gets a text box's client ID as its first argument.
            __w.Write(vbCrLf & vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "        function selectImageFile(obj) {" & vbCrLf & "            switch (obj) {" & vbCrLf & "                case ""simall"":" & vbCrLf & "                    showSelectFileDialog(""")
            ' ClientID is read at render time, when the content placeholder has already prefixed
            ' the ID, so the script names the element as it appears in the HTML.
            __w.Write(txtSmallPictureUrl.ClientID)
            __w.Write(""", selectSimallImg);" & vbCrLf & "                    break;" & vbCrLf & "                case ""big"":" & vbCrLf & "                    showSelectFileDialog(""")
            ' The "big" case targets txtBigPictureUrl the same way.
            __w.Write(txtBigPictureUrl.ClientID)
            ' The rest of the script, taken from the string resource, closes the string and
            ' function text begun above.
            MyBase.WriteUTF8ResourceString(__w, 342013, 505, False)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As admin_menu_addmenu_aspx)
            ' Resolved against AppRelativeVirtualPath, so "../form.master" points to
            ' ~/admin/form.master, one of the listed dependencies.
            __ctrl.MasterPageFile = "../form.master"
            __ctrl.Title = "无标题页"
            ' Culture is set before the templates are registered, so controls built afterwards see
            ' the request's culture.
            Me.InitializeCulture()
            ' CompiledTemplateBuilder defers __BuildControlContent1 until the master page
            ' instantiates the template into its placeholder.
            MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            ' These line breaks are added directly to the page, not to either template.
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
            ' Fixed value the page framework uses to tie view state to this page type; changing it
            ' makes view state posted from older copies of the page fail to load.
            Return -420592391
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As Global.System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
