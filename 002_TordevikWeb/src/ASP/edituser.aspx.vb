' Builds the server control tree for the admin page that edits one user's account and profile, and
' binds the named controls it creates to fields and event handlers inherited from the edituser
' base class. FrameworkInitialize points the base page at a shared string resource. Then
' __BuildControlTree picks the master page and registers two content templates: a render delegate
' draws the navigator area and writes script around live client IDs, and builder methods called in
' markup order fill the content area. Builders create one object each, usually storing it in its
' base field and applying the stylesheet skin before setting ID and properties, while resource
' slices and literal strings supply the markup between controls. Validator containers link checks
' to boxes by ID string and all name the same summary control, so IDs must match across builders.
' The constructor fills the shared resource and dependency fields once per application domain,
' before FrameworkInitialize reads them.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
    ''' <summary>
    ''' Page class for ~/admin/Users/edituser.aspx. It builds every control of the edit form and
    ''' binds each one to a field or handler declared in the base edituser class. Control IDs, field
    ''' names and handler names here must therefore stay in step with that class.
    ''' IRequiresSessionState makes the runtime load read-write session state before the page runs.
    ''' </summary>
    Public Class admin_users_edituser_aspx
        Inherits Global.Tordevik.Web.Manage.Users.edituser
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' These three fields are Shared, so the first instance in the application domain fills
        ''' them and every later request reuses them. Nothing here resets them.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' The constructor fills this once from ReadStringResource, and FrameworkInitialize hands
        ''' it to SetStringResourcePointer with offset 0. Every offset and length pair used by the
        ''' render method and the content builder therefore counts from the start of this one
        ''' object. It is Nothing until the first constructor finishes.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the object that GetWrappedFileDependencies returns for the four paths listed in
        ''' the constructor. FrameworkInitialize passes it to AddWrappedFileDependencies on every
        ''' page instance, so all instances share one list and none builds its own.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' DebuggerNonUserCode marks this constructor, like the builders below, as non-user code,
        ''' so with Just My Code enabled the debugger steps over it instead of stopping inside.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' The virtual path is assigned on every construction, outside the shared check, so
            ' each instance carries it even when an earlier request already did the one-time work
            ' below.
            MyBase.AppRelativeVirtualPath = "~/admin/Users/edituser.aspx"
            ' Only the first constructor call reads the string resource and builds the dependency
            ' list. __initialized is set last, so if either call throws it stays False and the
            ' next request tries again.
            If Not __initialized Then
                ' The navigator writes and the resource-based literals in the content area read
                ' slices of this resource by offset and length, so this read must succeed before
                ' any page instance can render.
                __stringResource = MyBase.ReadStringResource()
                ' New String(3) makes four slots, indexes 0 to 3, one per file below. Adding a
                ' fifth file means raising the bound to 4 as well. Without that, dependencies(4)
                ' throws IndexOutOfRangeException.
                Dim dependencies As String() = New String(3) {}
                ' The page is rebuilt when any of these changes: the page itself, both master
                ' pages in its chain, or the footer user control.
                dependencies(0) = "~/admin/Users/edituser.aspx"
                ' form.master is also the file that MasterPageFile names in __BuildControlTree,
                ' where it is written relative to the page as ../form.master.
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                ' No method in this class builds the footer control, but listing it here still
                ' means an edit to that file invalidates this page.
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                ' GetWrappedFileDependencies converts the path array into the form that
                ' AddWrappedFileDependencies expects. Only the returned object is kept in the
                ' shared field; the local array goes out of scope when the constructor ends.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' DirectCast throws InvalidCastException when the configured profile is not a
        ''' DefaultProfile. Context.Profile is read again on every access and is not cached here.
        ''' </summary>
        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                Return DirectCast(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Gives page code the HttpApplication instance serving this request, typed as the base
        ''' HttpApplication class, so members of a derived application class need a cast.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance As System.Web.HttpApplication
            Get
                ' Reads Context.ApplicationInstance on every access, so the value follows the
                ' current request's context and is not stored on the page.
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        ''' <summary>
        ''' Only the navigator area uses a render delegate; the content area in
        ''' __BuildControlContent2 is built from real child controls instead.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(__ctrl As Control)
            ' The navigator area gets no child controls and is drawn by __RenderContent1 at render
            ' time. By then ClientID returns the final IDs, including the prefixes added by the
            ' master page's naming containers.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent1))
        End Sub

        ''' <summary>
        ''' Writes the navigator markup and its inline script. Static text comes from slices of the
        ''' page's string resource, given as offset and length. The client IDs of rblSignStatus,
        ''' dplPic and txtAvatarUrl are written between those slices so the script can reach the
        ''' controls under their prefixed IDs. The call order is the markup order: moving a call
        ''' puts an ID into the wrong part of the script.
        ''' </summary>
        Private Sub __RenderContent1(__w As HtmlTextWriter, parameterContainer As Control)
            ' The final True flags this slice as ASCII-only.
            MyBase.WriteUTF8ResourceString(__w, 553198, 1134, True)
            ' The navigator reads controls that live in the content area. This works because the
            ' content template has already been instantiated by the time the page renders. If
            ' rblSignStatus were Nothing here, reading ClientID would throw
            ' NullReferenceException.
            __w.Write(rblSignStatus.ClientID)
            ' The slices are contiguous: the first covers 553198 up to 553198 + 1134 = 554332, and
            ' this one starts at 554332, so the ID written above fills the exact gap between them.
            MyBase.WriteUTF8ResourceString(__w, 554332, 315, True)
            ' This slice ends at 554332 + 315 = 554647, the offset of the first resource literal
            ' in __BuildControlContent2, so the navigator and content markup occupy adjacent
            ' ranges of the same resource.
            __w.Write(dplPic.ClientID)
            ' Closes the statement that the previous slice opened around the dplPic ID, then
            ' starts a $get lookup for the avatar URL box.
            __w.Write(""");" & vbCrLf & "            $get(""")
            ' $get is the Microsoft Ajax client library's shortcut for finding an element by ID,
            ' so the script this method writes needs that library present on the rendered page.
            __w.Write(txtAvatarUrl.ClientID)
            ' The selectpic script copies the value of the chosen dplPic option into txtAvatarUrl,
            ' so an option's value becomes the avatar URL text. After the script closes, this
            ' writes the breadcrumb: home, a link to list.aspx for user management, then "edit
            ' user information".
            __w.Write(""").value = obj.options[obj.selectedIndex].value;" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf & vbCrLf & "    首页 &gt;<a href=""list.aspx"">用户管理</a> &gt; 修改用户信息" & vbCrLf)
        End Sub

        ''' <summary>
        ''' From here on, each builder creates one control for the content area, and
        ''' __BuildControlContent2 calls them in markup order and adds what they return to the
        ''' placeholder.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtUserName() As Label
            ' Every builder assigns the new control to its base-class field before setting any
            ' property. Code-behind therefore works with the same instance that goes into the
            ' control tree.
            Dim lbl As New Label()
            txtUserName = lbl
            ' TemplateControl ties the label to this page, so relative paths and resources it
            ' resolves are taken from edituser.aspx rather than from the master page that hosts
            ' the placeholder.
            lbl.TemplateControl = Me
            ' ApplyStyleSheetSkin runs before the explicit property values are set, so those
            ' values win over the stylesheet theme's skin.
            lbl.ApplyStyleSheetSkin(Me)
            ' ClientID and the base-class field mapping depend on this ID, and so do
            ' ControlToValidate strings elsewhere on the page. Renaming one means renaming all of
            ' them together.
            lbl.ID = "txtUserName"
            ' The user name is shown in a Label. A Label posts nothing back, so the name cannot be
            ' changed from this form.
            lbl.Text = ""
            Return lbl
        End Function

        ''' <summary>
        ''' Builds the editable e-mail box. Its format check lives in ValidatorContainer5, which
        ''' finds the box through the ID string set here.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtEmail() As TextBox
            Dim box As New TextBox()
            txtEmail = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            ' No TextMode, width or text is set, so the box renders as an empty single-line input
            ' unless the stylesheet skin or page code supplies a value.
            box.ID = "txtEmail"
            Return box
        End Function

        ''' <summary>
        ''' Builds the tip span that follows txtEmail. It starts with no content, so nothing shows
        ''' beside the box until something writes into the span.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtEmailTip() As HtmlGenericControl
            ' Each box that has a validator also gets a server-side span with the same ID plus
            ' "Tip". Keep that pairing when adding a validated field.
            Dim span As New HtmlGenericControl("span")
            ' Unlike the web controls around them, tip spans get no ApplyStyleSheetSkin call, so a
            ' stylesheet theme has no effect on them and their look comes from the surrounding
            ' markup.
            txtEmailTip = span
            span.TemplateControl = Me
            ' The span renders its id attribute as the control's client ID, so client script that
            ' wants this span must use the prefixed ClientID, not this bare string.
            span.ID = "txtEmailTip"
            Return span
        End Function

        ''' <summary>
        ''' Builds the format check for txtEmail. Each call makes a new validator object and each
        ''' page instance calls this once, so no setting carries over between requests.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As Global.Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputStringClientValidator()
            ' txtSafeEmail uses the same pattern string. Change both together if the two e-mail
            ' fields should accept the same input. A VB literal has no escapes, so the doubled
            ' backslashes reach the validator exactly as written.
            validator.Regex = "^[a-zA-Z0-9_\\-]{1,}@[a-zA-Z0-9_\\-]{1,}\\.[a-zA-Z0-9_\\-.]{1,}$"
            ' The message asks the admin to enter a correct security e-mail address.
            validator.ErrorMessage = "请填写正确的安全电子邮箱"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(__ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            ' A container's Validators collection can hold several checks; this container holds
            ' only the format check.
            Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control3()
            ' Adding the check to this collection is what ties it to a field: the validator sets
            ' no control name itself, and only its container names txtEmail.
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer5() As Global.Tordevik.Control.Validator.ValidatorContainer
            ' The container is a server control added to the tree. The checks inside it are not,
            ' because they go into its Validators collection rather than through
            ' AddParsedSubObject.
            Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer5 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer5"
            ' ContainerId must match the ID given to the ValidatorSummary in
            ' __BuildControlsummary1. Every container on the page reports to that one summary.
            container.ContainerId = "summary1"
            container.Description = "安全电子邮箱"
            ' Nullable is set only on the three text checks: e-mail, password re-entry and
            ' security e-mail. The eight score containers leave it unset.
            container.Nullable = True
            ' ControlToValidate is the server ID as a string, not a reference to the box. Renaming
            ' the box without updating this string leaves the container pointing at an ID that no
            ' longer exists.
            container.ControlToValidate = "txtEmail"
            ' Passing container.Validators lets the helper fill the collection in place. The
            ' helper returns nothing, so this call has to come after the container exists and
            ' before it is returned.
            __BuildControl__control2(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Dim item As New ListItem()
            ' "0" is the 是 (yes) item and "1" is the 否 (no) item. That is the reverse of the
            ' common 0 = false coding, so whatever reads rblIsApproved gets "0" for yes.
            item.Value = "0"
            ' Text is only what the admin sees. The posted value, and so SelectedValue, is the
            ' Value string set above.
            item.Text = "是"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As ListItem
            Dim item As New ListItem()
            item.Value = "1"
            item.Text = "否"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(__ctrl As ListItemCollection)
            ' Items go in yes then no, so 是 is index 0 with value "0" and 否 is index 1 with value
            ' "1"; for this list, index and value agree.
            Dim yesItem As ListItem = __BuildControl__control5()
            __ctrl.Add(yesItem)
            Dim noItem As ListItem = __BuildControl__control6()
            __ctrl.Add(noItem)
        End Sub

        ''' <summary>
        ''' Builds the approval list. With no item Selected, a RadioButtonList reports SelectedIndex
        ''' -1 and an empty SelectedValue, which is neither "0" nor "1", until a value is set or
        ''' posted.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrblIsApproved() As RadioButtonList
            ' No item is marked Selected, so the list renders with neither choice checked unless a
            ' value is selected before rendering.
            Dim list As New RadioButtonList()
            rblIsApproved = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "rblIsApproved"
            ' Horizontal direction with Flow layout renders the two radio buttons side by side
            ' inside a span rather than a table, so they sit inline in the form cell.
            list.RepeatDirection = RepeatDirection.Horizontal
            list.RepeatLayout = RepeatLayout.Flow
            __BuildControl__control4(list.Items)
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As ListItem
            Dim item As New ListItem()
            item.Value = "0"
            item.Text = "是"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As ListItem
            Dim item As New ListItem()
            item.Value = "1"
            item.Text = "否"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(__ctrl As ListItemCollection)
            ' Each yes/no list gets its own ListItem objects from separate methods, so marking an
            ' item Selected in one list leaves the other lists untouched.
            Dim yesItem As ListItem = __BuildControl__control8()
            __ctrl.Add(yesItem)
            Dim noItem As ListItem = __BuildControl__control9()
            __ctrl.Add(noItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrblIsLockedOut() As RadioButtonList
            ' Same coding as rblIsApproved: "0" is yes and "1" is no.
            Dim list As New RadioButtonList()
            rblIsLockedOut = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "rblIsLockedOut"
            list.RepeatDirection = RepeatDirection.Horizontal
            list.RepeatLayout = RepeatLayout.Flow
            __BuildControl__control7(list.Items)
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPassword() As TextBox
            Dim box As New TextBox()
            txtPassword = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtPassword"
            ' In Password mode a TextBox never writes its Text back into the page. The box is
            ' therefore empty after every postback, and any value set on the server is not shown.
            box.TextMode = TextBoxMode.Password
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPasswordTip() As HtmlGenericControl
            Dim span As New HtmlGenericControl("span")
            ' This is the only tip span given content when it is built; the other tip spans start
            ' empty.
            txtPasswordTip = span
            span.TemplateControl = Me
            span.ID = "txtPasswordTip"
            ' IParserAccessor exposes AddParsedSubObject, which adds the literal as the span's
            ' child, the same way text between the span tags in markup would be added.
            Dim parser As IParserAccessor = span
            ' The tip tells the admin that leaving this box empty keeps the current password.
            parser.AddParsedSubObject(New LiteralControl("保留为空则不修改密码"))
            Return span
        End Function

        ''' <summary>
        ''' Builds the re-entry box that the compare check in ValidatorContainer3 is attached to.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtRePassword() As TextBox
            Dim box As New TextBox()
            txtRePassword = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtRePassword"
            ' Both password boxes use Password mode, so after a failed submit both come back empty
            ' and the admin has to type the new password twice again.
            box.TextMode = TextBoxMode.Password
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtRePasswordTip() As HtmlGenericControl
            Dim span As New HtmlGenericControl("span")
            txtRePasswordTip = span
            span.TemplateControl = Me
            span.ID = "txtRePasswordTip"
            Return span
        End Function

        ''' <summary>
        ''' Builds the check that compares the re-entered password with the first one. It is the
        ''' only CompareClientValidator on the page.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As Global.Tordevik.Control.Validator.CompareClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.CompareClientValidator()
            ' DestinationId names the first password box by its server ID, and the message reports
            ' that the two entries differ. Renaming txtPassword means updating this string too.
            validator.DestinationId = "txtPassword"
            validator.ErrorMessage = "两次输入的密码不一致。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(__ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.CompareClientValidator = __BuildControl__control11()
            ' This container gets only the compare check, so neither password box has a length or
            ' format rule among the validators built on this page.
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer3() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer3 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer3"
            ' All eleven containers in this class pass this same literal: three for the text
            ' fields and eight for the score rows.
            container.ContainerId = "summary1"
            ' The description reads "enter the password again".
            container.Description = "再次输入密码"
            ' Nullable is True here too, which fits the tip beside txtPassword that leaving the
            ' password empty keeps the current one.
            container.Nullable = True
            container.ControlToValidate = "txtRePassword"
            __BuildControl__control10(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSafeEmail() As TextBox
            Dim box As New TextBox()
            txtSafeEmail = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtSafeEmail"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSafeEmailTip() As HtmlGenericControl
            Dim span As New HtmlGenericControl("span")
            txtSafeEmailTip = span
            span.TemplateControl = Me
            span.ID = "txtSafeEmailTip"
            Return span
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As Global.Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputStringClientValidator()
            ' Same pattern as the txtEmail check; this message says the e-mail format is
            ' incorrect.
            validator.Regex = "^[a-zA-Z0-9_\\-]{1,}@[a-zA-Z0-9_\\-]{1,}\\.[a-zA-Z0-9_\\-.]{1,}$"
            validator.ErrorMessage = "邮箱格式不正确。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(__ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control13()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer1() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer1 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer1"
            container.ContainerId = "summary1"
            container.Description = "安全电子邮箱"
            container.Nullable = True
            ' Container numbers do not follow page order. From top to bottom, 5 checks txtEmail, 3
            ' checks txtRePassword and 1 checks txtSafeEmail.
            container.ControlToValidate = "txtSafeEmail"
            __BuildControl__control12(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPasswordQuestion() As TextBox
            Dim box As New TextBox()
            ' The password question is a plain single-line box with no tip span or container, so
            ' no check on this page limits what is typed into it.
            txtPasswordQuestion = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtPasswordQuestion"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPasswordAnswer() As TextBox
            Dim box As New TextBox()
            txtPasswordAnswer = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtPasswordAnswer"
            ' Password mode hides the answer as it is typed and never writes a stored answer back
            ' into the page, so the box is blank on every load.
            box.TextMode = TextBoxMode.Password
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtNickname() As TextBox
            Dim box As New TextBox()
            txtNickname = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            ' Nickname, real name and most of the profile boxes below follow this plain pattern:
            ' single line, no validator, no tip span and no preset text.
            box.ID = "txtNickname"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtRealName() As TextBox
            Dim box As New TextBox()
            txtRealName = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtRealName"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As ListItem
            Dim item As New ListItem()
            ' The values are "0" for male, "1" for female and "2" for 保密 (keep private).
            item.Value = "0"
            item.Text = "男"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As ListItem
            Dim item As New ListItem()
            item.Value = "1"
            item.Text = "女"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As ListItem
            Dim item As New ListItem()
            item.Value = "2"
            ' "2" (keep private) is preselected, so the list starts on it unless another value is
            ' selected before rendering.
            item.Selected = True
            item.Text = "保密"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(__ctrl As ListItemCollection)
            ' Items are added male, female, keep private, so the preselected 保密 item sits at index
            ' 2 with value "2".
            Dim maleItem As ListItem = __BuildControl__control15()
            __ctrl.Add(maleItem)
            Dim femaleItem As ListItem = __BuildControl__control16()
            __ctrl.Add(femaleItem)
            Dim secretItem As ListItem = __BuildControl__control17()
            __ctrl.Add(secretItem)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrblSex() As RadioButtonList
            Dim list As New RadioButtonList()
            rblSex = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "rblSex"
            list.RepeatDirection = RepeatDirection.Horizontal
            list.RepeatLayout = RepeatLayout.Flow
            ' The sex list uses the same horizontal flow layout as the yes/no lists, so all three
            ' choices sit on one line.
            __BuildControl__control14(list.Items)
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As ListItem
            Dim item As New ListItem()
            ' ID type values start at 1, not 0: 1 is the resident ID card, 2 the military
            ' officer's card, 3 the student card and 4 other. No item is Selected, so the
            ' DropDownList shows the first item and offers no blank choice.
            item.Value = "1"
            item.Text = "身份证"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As ListItem
            Dim item As New ListItem()
            item.Value = "2"
            item.Text = "军官证"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As ListItem
            Dim item As New ListItem()
            item.Value = "3"
            item.Text = "学生证"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As ListItem
            Dim item As New ListItem()
            item.Value = "4"
            item.Text = "其他"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control18(__ctrl As ListItemCollection)
            ' Items are added in value order, so an item's index is its Value minus one: 身份证 is
            ' index 0 with "1", and 其他 is index 3 with "4".
            Dim idCardItem As ListItem = __BuildControl__control19()
            __ctrl.Add(idCardItem)
            Dim officerItem As ListItem = __BuildControl__control20()
            __ctrl.Add(officerItem)
            Dim studentItem As ListItem = __BuildControl__control21()
            __ctrl.Add(studentItem)
            Dim otherItem As ListItem = __BuildControl__control22()
            __ctrl.Add(otherItem)
        End Sub

        ''' <summary>
        ''' Builds the ID type list. With no item marked Selected, the DropDownList treats index 0
        ''' as selected, so SelectedValue reads "1" until something else is chosen or posted.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldplIDType() As DropDownList
            Dim list As New DropDownList()
            dplIDType = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "dplIDType"
            ' A Unit of 100.0 pixels renders as width:100px in the list's style attribute, so the
            ' width stays fixed whatever the longest item text is.
            list.Width = New Unit(100.0, UnitType.Pixel)
            __BuildControl__control18(list.Items)
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtIDCard() As TextBox
            Dim box As New TextBox()
            ' The ID number box has no validator, so nothing on this page checks its text against
            ' the type picked in dplIDType.
            txtIDCard = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtIDCard"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtHobbies() As TextBox
            Dim box As New TextBox()
            txtHobbies = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtHobbies"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtEducation() As TextBox
            Dim box As New TextBox()
            txtEducation = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtEducation"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtLastSchool() As TextBox
            Dim box As New TextBox()
            txtLastSchool = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtLastSchool"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPoliticalParties() As TextBox
            Dim box As New TextBox()
            txtPoliticalParties = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtPoliticalParties"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtJob() As TextBox
            Dim box As New TextBox()
            txtJob = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtJob"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtNation() As TextBox
            Dim box As New TextBox()
            txtNation = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtNation"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtNativePlace() As TextBox
            Dim box As New TextBox()
            txtNativePlace = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtNativePlace"
            Return box
        End Function

        ''' <summary>
        ''' Builds the birth date box. No validator is attached, so the posted text is only as well
        ''' formed as the picker or the admin leaves it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtBirthDate() As TextBox
            Dim box As New TextBox()
            txtBirthDate = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtBirthDate"
            ' Focusing the box calls WdatePicker with the options as written. That script must be
            ' present in the rendered page, or focusing the box raises a script error.
            DirectCast(box, IAttributeAccessor).SetAttribute("onFocus", "WdatePicker({isShowClear:false,readOnly:true})")
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtAvatarUrl() As TextBox
            Dim box As New TextBox()
            ' txtAvatarUrl can be typed in directly or filled by selectpic() from dplPic, so the
            ' posted URL need not match any option in the list.
            txtAvatarUrl = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtAvatarUrl"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldplPic() As DropDownList
            Dim list As New DropDownList()
            ' With no options, dplPic renders as an empty select, and its onchange handler has no
            ' option for the admin to pick.
            dplPic = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "dplPic"
            ' No items are declared for dplPic here.
            list.Width = New Unit(180.0, UnitType.Pixel)
            ' onchange calls selectpic() from the navigator script, which writes the chosen
            ' option's value into txtAvatarUrl.
            DirectCast(list, IAttributeAccessor).SetAttribute("onchange", "selectpic()")
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtAvatarWidth() As TextBox
            Dim box As New TextBox()
            txtAvatarWidth = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtAvatarWidth"
            box.Width = New Unit(30.0, UnitType.Pixel)
            ' Width and height both start at "0". The literal "px *" between the two boxes makes
            ' the form read as width px * height.
            box.Text = "0"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtAvatarHeight() As TextBox
            Dim box As New TextBox()
            txtAvatarHeight = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtAvatarHeight"
            box.Width = New Unit(30.0, UnitType.Pixel)
            ' Unlike the eight extra score boxes, neither avatar size box has a decimal check, so
            ' the posted width and height are whatever text the admin leaves in them.
            box.Text = "0"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtCharacter() As TextBox
            Dim box As New TextBox()
            txtCharacter = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtCharacter"
            ' MultiLine mode renders a textarea, so Rows and Columns below set its visible size in
            ' lines and characters; neither limits how much text can be entered.
            box.TextMode = TextBoxMode.MultiLine
            ' Character, Introduction and Signature share this 4-row by 50-column multiline size.
            box.Rows = 4
            box.Columns = 50
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtIntroduction() As TextBox
            Dim box As New TextBox()
            txtIntroduction = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtIntroduction"
            box.TextMode = TextBoxMode.MultiLine
            box.Rows = 4
            box.Columns = 50
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As ListItem
            Dim item As New ListItem()
            item.Value = "0"
            ' Sign status starts on "0" (yes), using the same 0 = yes, 1 = no coding as the other
            ' yes/no lists.
            item.Selected = True
            item.Text = "是"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As ListItem
            Dim item As New ListItem()
            item.Value = "1"
            item.Text = "否"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control23(__ctrl As ListItemCollection)
            ' Items are added yes then no, so the preselected yes item is index 0 and the list
            ' posts "0" unless the admin picks 否.
            Dim yesItem As ListItem = __BuildControl__control24()
            __ctrl.Add(yesItem)
            Dim noItem As ListItem = __BuildControl__control25()
            __ctrl.Add(noItem)
        End Sub

        ''' <summary>
        ''' Builds the sign status list, which is tied to client script in two ways: its onclick
        ''' calls showsign(), and the navigator writes its ClientID into the script.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrblSignStatus() As RadioButtonList
            Dim list As New RadioButtonList()
            rblSignStatus = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "rblSignStatus"
            list.RepeatDirection = RepeatDirection.Horizontal
            list.RepeatLayout = RepeatLayout.Flow
            ' onclick calls showsign(), which the navigator script defines and which finds this
            ' list through its client ID.
            DirectCast(list, IAttributeAccessor).SetAttribute("onclick", "showsign()")
            ' The onclick attribute goes on the list's outer span, so a click on either radio
            ' button bubbles up to it and runs showsign().
            __BuildControl__control23(list.Items)
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSignature() As TextBox
            Dim box As New TextBox()
            txtSignature = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtSignature"
            box.TextMode = TextBoxMode.MultiLine
            box.Rows = 4
            box.Columns = 50
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtLocation() As TextBox
            Dim box As New TextBox()
            ' Location, address, post number, telephone and the messaging and contact boxes after
            ' it are plain single-line boxes with no validator, so any text is accepted, including
            ' empty.
            txtLocation = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtLocation"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtAddress() As TextBox
            Dim box As New TextBox()
            txtAddress = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtAddress"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPostNum() As TextBox
            Dim box As New TextBox()
            txtPostNum = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtPostNum"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtTelphone() As TextBox
            Dim box As New TextBox()
            txtTelphone = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtTelphone"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtYahooIM() As TextBox
            Dim box As New TextBox()
            txtYahooIM = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtYahooIM"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSkype() As TextBox
            Dim box As New TextBox()
            txtSkype = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtSkype"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtMobile() As TextBox
            Dim box As New TextBox()
            txtMobile = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtMobile"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtMSN() As TextBox
            Dim box As New TextBox()
            txtMSN = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtMSN"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtQQ() As TextBox
            Dim box As New TextBox()
            txtQQ = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtQQ"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtWebsite() As TextBox
            Dim box As New TextBox()
            txtWebsite = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtWebsite"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtFax() As TextBox
            Dim box As New TextBox()
            txtFax = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtFax"
            Return box
        End Function

        ''' <summary>
        ''' Builds the total score box. Unlike the extra score boxes, it has no tip span and no
        ''' decimal check.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtScore() As TextBox
            Dim box As New TextBox()
            txtScore = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtScore"
            ' Score starts at "0". In the form it is followed by the literal "(公式)" ("formula")
            ' and then lblRegular.
            box.Text = "0"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblRegular() As Label
            Dim lbl As New Label()
            lblRegular = lbl
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            ' lblRegular starts empty; it is a Label, so its text is display-only and is not
            ' posted back.
            lbl.ID = "lblRegular"
            lbl.Text = ""
            Return lbl
        End Function

        ''' <summary>
        ''' Builds the caption label for extra score row 1. All eight rows are built alike; only the
        ''' field names and the container numbers differ.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Label
            Dim lbl As New Label()
            Label1 = lbl
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            ' Label1 to Label8 are the captions for the eight extra score rows and all start with
            ' empty text.
            lbl.ID = "Label1"
            lbl.Text = ""
            Return lbl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtExtScore1() As TextBox
            Dim box As New TextBox()
            ' Unlike txtScore, txtExtScore1 has no preset text, so an untouched box posts an empty
            ' string to its decimal check.
            txtExtScore1 = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtExtScore1"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtExtScore1Tip() As HtmlGenericControl
            Dim span As New HtmlGenericControl("span")
            txtExtScore1Tip = span
            span.TemplateControl = Me
            span.ID = "txtExtScore1Tip"
            Return span
        End Function

        ''' <summary>
        ''' Builds the only check on score row 1. InputDecimalClientValidator is given just an error
        ''' message here and no pattern, unlike the e-mail checks.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As Global.Tordevik.Control.Validator.InputDecimalClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputDecimalClientValidator()
            ' Each of the eight extra score boxes gets one decimal check with this message,
            ' "points should be a number".
            validator.ErrorMessage = "积分应为数值。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control26(__ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputDecimalClientValidator = __BuildControl__control27()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer8() As Global.Tordevik.Control.Validator.ValidatorContainer
            ' The container IDs do not follow the score numbers: ExtScore1 uses 8, 2 uses 6, 3
            ' uses 7, 4 uses 100, 5 uses 67, 6 uses 68, 7 uses 9 and 8 uses 10. Base-class fields
            ' carry these names, so keep each pairing as it stands when editing a row.
            Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer8 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer8"
            ' Score containers set no Description and no Nullable, unlike the three text
            ' containers above.
            container.ContainerId = "summary1"
            container.ControlToValidate = "txtExtScore1"
            __BuildControl__control26(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel2() As Label
            Dim lbl As New Label()
            Label2 = lbl
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "Label2"
            lbl.Text = ""
            Return lbl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtExtScore2() As TextBox
            Dim box As New TextBox()
            txtExtScore2 = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtExtScore2"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtExtScore2Tip() As HtmlGenericControl
            Dim span As New HtmlGenericControl("span")
            txtExtScore2Tip = span
            span.TemplateControl = Me
            span.ID = "txtExtScore2Tip"
            Return span
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As Global.Tordevik.Control.Validator.InputDecimalClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputDecimalClientValidator()
            ' This message is repeated word for word in all eight score validators, so changing it
            ' means changing every one of them.
            validator.ErrorMessage = "积分应为数值。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control28(__ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputDecimalClientValidator = __BuildControl__control29()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer6() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer6 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer6"
            container.ContainerId = "summary1"
            container.ControlToValidate = "txtExtScore2"
            __BuildControl__control28(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel3() As Label
            Dim lbl As New Label()
            Label3 = lbl
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "Label3"
            lbl.Text = ""
            Return lbl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtExtScore3() As TextBox
            Dim box As New TextBox()
            txtExtScore3 = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtExtScore3"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtExtScore3Tip() As HtmlGenericControl
            Dim span As New HtmlGenericControl("span")
            txtExtScore3Tip = span
            span.TemplateControl = Me
            span.ID = "txtExtScore3Tip"
            Return span
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As Global.Tordevik.Control.Validator.InputDecimalClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputDecimalClientValidator()
            validator.ErrorMessage = "积分应为数值。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control30(__ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputDecimalClientValidator = __BuildControl__control31()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer7() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer7 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer7"
            container.ContainerId = "summary1"
            container.ControlToValidate = "txtExtScore3"
            __BuildControl__control30(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel4() As Label
            Dim lbl As New Label()
            Label4 = lbl
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "Label4"
            lbl.Text = ""
            Return lbl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtExtScore4() As TextBox
            Dim box As New TextBox()
            txtExtScore4 = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtExtScore4"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtExtScore4Tip() As HtmlGenericControl
            Dim span As New HtmlGenericControl("span")
            txtExtScore4Tip = span
            span.TemplateControl = Me
            span.ID = "txtExtScore4Tip"
            Return span
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As Global.Tordevik.Control.Validator.InputDecimalClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputDecimalClientValidator()
            validator.ErrorMessage = "积分应为数值。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control32(__ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputDecimalClientValidator = __BuildControl__control33()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer100() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer100 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer100"
            container.ContainerId = "summary1"
            container.ControlToValidate = "txtExtScore4"
            __BuildControl__control32(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel5() As Label
            Dim lbl As New Label()
            Label5 = lbl
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "Label5"
            lbl.Text = ""
            Return lbl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtExtScore5() As TextBox
            Dim box As New TextBox()
            txtExtScore5 = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtExtScore5"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtExtScore5Tip() As HtmlGenericControl
            Dim span As New HtmlGenericControl("span")
            txtExtScore5Tip = span
            span.TemplateControl = Me
            span.ID = "txtExtScore5Tip"
            Return span
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As Global.Tordevik.Control.Validator.InputDecimalClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputDecimalClientValidator()
            validator.ErrorMessage = "积分应为数值。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control34(__ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputDecimalClientValidator = __BuildControl__control35()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer67() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer67 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer67"
            container.ContainerId = "summary1"
            container.ControlToValidate = "txtExtScore5"
            __BuildControl__control34(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel6() As Label
            Dim lbl As New Label()
            Label6 = lbl
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "Label6"
            lbl.Text = ""
            Return lbl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtExtScore6() As TextBox
            Dim box As New TextBox()
            txtExtScore6 = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtExtScore6"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtExtScore6Tip() As HtmlGenericControl
            Dim span As New HtmlGenericControl("span")
            txtExtScore6Tip = span
            span.TemplateControl = Me
            span.ID = "txtExtScore6Tip"
            Return span
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As Global.Tordevik.Control.Validator.InputDecimalClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputDecimalClientValidator()
            validator.ErrorMessage = "积分应为数值。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control36(__ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputDecimalClientValidator = __BuildControl__control37()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer68() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer68 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer68"
            container.ContainerId = "summary1"
            container.ControlToValidate = "txtExtScore6"
            __BuildControl__control36(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel7() As Label
            Dim lbl As New Label()
            Label7 = lbl
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "Label7"
            lbl.Text = ""
            Return lbl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtExtScore7() As TextBox
            Dim box As New TextBox()
            txtExtScore7 = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtExtScore7"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtExtScore7Tip() As HtmlGenericControl
            Dim span As New HtmlGenericControl("span")
            txtExtScore7Tip = span
            span.TemplateControl = Me
            span.ID = "txtExtScore7Tip"
            Return span
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As Global.Tordevik.Control.Validator.InputDecimalClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputDecimalClientValidator()
            validator.ErrorMessage = "积分应为数值。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control38(__ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputDecimalClientValidator = __BuildControl__control39()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer9() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer9 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer9"
            container.ContainerId = "summary1"
            container.ControlToValidate = "txtExtScore7"
            __BuildControl__control38(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlLabel8() As Label
            Dim lbl As New Label()
            Label8 = lbl
            lbl.TemplateControl = Me
            lbl.ApplyStyleSheetSkin(Me)
            lbl.ID = "Label8"
            lbl.Text = ""
            Return lbl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtExtScore8() As TextBox
            Dim box As New TextBox()
            txtExtScore8 = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtExtScore8"
            Return box
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtExtScore8Tip() As HtmlGenericControl
            Dim span As New HtmlGenericControl("span")
            txtExtScore8Tip = span
            span.TemplateControl = Me
            span.ID = "txtExtScore8Tip"
            Return span
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As Global.Tordevik.Control.Validator.InputDecimalClientValidator
            Dim validator As New Global.Tordevik.Control.Validator.InputDecimalClientValidator()
            validator.ErrorMessage = "积分应为数值。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control40(__ctrl As Global.Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Global.Tordevik.Control.Validator.InputDecimalClientValidator = __BuildControl__control41()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer10() As Global.Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Global.Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer10 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer10"
            container.ContainerId = "summary1"
            container.ControlToValidate = "txtExtScore8"
            __BuildControl__control40(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnOk() As Global.Tordevik.Control.Button
            ' This is the Tordevik.Control.Button type rather than the standard WebControls
            ' Button, and it carries the EnableClientValidate property set below.
            Dim btn As New Global.Tordevik.Control.Button()
            btnOk = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnOk"
            ' The space inside the caption is part of the text and renders as written; the back
            ' button's caption uses the same spacing.
            btn.Text = "提 交"
            ' Only btnOk sets EnableClientValidate. Button6 and btnCount leave it at its default.
            btn.EnableClientValidate = True
            ' Removing before adding keeps exactly one btnOk_Click subscription on this button.
            ' The same pair is used for the other two buttons.
            RemoveHandler btn.Click, AddressOf MyBase.btnOk_Click
            AddHandler btn.Click, AddressOf MyBase.btnOk_Click
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlButton6() As Global.Tordevik.Control.Button
            Dim btn As New Global.Tordevik.Control.Button()
            Button6 = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "Button6"
            btn.Text = "返 回"
            ' The 返回 (back) button calls btnBack_Click from the base class.
            RemoveHandler btn.Click, AddressOf MyBase.btnBack_Click
            AddHandler btn.Click, AddressOf MyBase.btnBack_Click
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnCount() As Global.Tordevik.Control.Button
            Dim btn As New Global.Tordevik.Control.Button()
            btnCount = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnCount"
            btn.Text = "计算积分"
            ' showFive() runs in the browser before the postback reaches btnCount_Click. The
            ' button sits inside the countBtn span, which starts hidden with display: none.
            btn.OnClientClick = "showFive();"
            RemoveHandler btn.Click, AddressOf MyBase.btnCount_Click
            AddHandler btn.Click, AddressOf MyBase.btnCount_Click
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlsummary1() As Global.Tordevik.Control.Validator.ValidatorSummary
            ' The summary builder sets only the skin and the ID. What the summary shows is left to
            ' the ValidatorSummary class and to the containers that name it.
            Dim summary As New Global.Tordevik.Control.Validator.ValidatorSummary()
            summary1 = summary
            summary.TemplateControl = Me
            summary.ApplyStyleSheetSkin(Me)
            ' "summary1" is the ContainerId that every ValidatorContainer on the page reports to;
            ' rename them together.
            summary.ID = "summary1"
            Return summary
        End Function

        ''' <summary>
        ''' Builds the content area: the user form table, its score rows, the submit area and the
        ''' validation summary, all appended to the placeholder passed in.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(__ctrl As Control)
            ' Every child of the content placeholder is added through this one accessor in
            ' document order, so the order of these calls is the order of the rendered markup.
            Dim parser As IParserAccessor = __ctrl
            ' Each resource literal follows the one before with no gap: this one covers 554647 up
            ' to 554647 + 812 = 555459, which is where the next slice starts.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(554647, 812, False))
            Dim txtUserNameCtl As Label = __BuildControltxtUserName()
            parser.AddParsedSubObject(txtUserNameCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(555459, 286, False))
            Dim txtEmailCtl As TextBox = __BuildControltxtEmail()
            parser.AddParsedSubObject(txtEmailCtl)
            ' Whitespace literals only keep the rendered source indented; removing them does not
            ' change the layout of the form.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim txtEmailTipCtl As HtmlGenericControl = __BuildControltxtEmailTip()
            parser.AddParsedSubObject(txtEmailTipCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            ' The validator container follows its box and tip span, matching the box, tip,
            ' container order used for every validated field.
            Dim validatorContainer5Ctl As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer5()
            parser.AddParsedSubObject(validatorContainer5Ctl)
            ' 555459 + 286 = 555745. The whitespace literals and controls between the two slices
            ' are built in code, so they take no space in the resource.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(555745, 286, False))
            Dim rblIsApprovedCtl As RadioButtonList = __BuildControlrblIsApproved()
            parser.AddParsedSubObject(rblIsApprovedCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(556031, 317, False))
            Dim rblIsLockedOutCtl As RadioButtonList = __BuildControlrblIsLockedOut()
            parser.AddParsedSubObject(rblIsLockedOutCtl)
            ' From here the password block goes box, tip, then the next slice, with no container;
            ' only the re-entry box further down carries a check.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(556348, 501, False))
            Dim txtPasswordCtl As TextBox = __BuildControltxtPassword()
            parser.AddParsedSubObject(txtPasswordCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim txtPasswordTipCtl As HtmlGenericControl = __BuildControltxtPasswordTip()
            parser.AddParsedSubObject(txtPasswordTipCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(556849, 316, False))
            Dim txtRePasswordCtl As TextBox = __BuildControltxtRePassword()
            parser.AddParsedSubObject(txtRePasswordCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim txtRePasswordTipCtl As HtmlGenericControl = __BuildControltxtRePasswordTip()
            parser.AddParsedSubObject(txtRePasswordTipCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            ' The compare container sits after the re-entry tip, beside the box it checks. It sits
            ' apart from txtPassword, which it reaches only through DestinationId.
            Dim validatorContainer3Ctl As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer3()
            parser.AddParsedSubObject(validatorContainer3Ctl)
            ' 557165 is 556849 + 316. The security e-mail block then repeats the box, tip,
            ' container pattern used for the first e-mail box.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(557165, 292, False))
            Dim txtSafeEmailCtl As TextBox = __BuildControltxtSafeEmail()
            parser.AddParsedSubObject(txtSafeEmailCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim txtSafeEmailTipCtl As HtmlGenericControl = __BuildControltxtSafeEmailTip()
            parser.AddParsedSubObject(txtSafeEmailTipCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim validatorContainer1Ctl As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
            parser.AddParsedSubObject(validatorContainer1Ctl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(557457, 286, False))
            ' Only resource slices separate the question and answer boxes; neither gets a tip span
            ' or a container.
            Dim txtPasswordQuestionCtl As TextBox = __BuildControltxtPasswordQuestion()
            parser.AddParsedSubObject(txtPasswordQuestionCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(557743, 286, False))
            Dim txtPasswordAnswerCtl As TextBox = __BuildControltxtPasswordAnswer()
            parser.AddParsedSubObject(txtPasswordAnswerCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(558029, 487, False))
            Dim txtNicknameCtl As TextBox = __BuildControltxtNickname()
            parser.AddParsedSubObject(txtNicknameCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(558516, 286, False))
            Dim txtRealNameCtl As TextBox = __BuildControltxtRealName()
            parser.AddParsedSubObject(txtRealNameCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(558802, 280, False))
            Dim rblSexCtl As RadioButtonList = __BuildControlrblSex()
            parser.AddParsedSubObject(rblSexCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(559082, 286, False))
            Dim dplIDTypeCtl As DropDownList = __BuildControldplIDType()
            parser.AddParsedSubObject(dplIDTypeCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(559368, 286, False))
            Dim txtIDCardCtl As TextBox = __BuildControltxtIDCard()
            parser.AddParsedSubObject(txtIDCardCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(559654, 280, False))
            Dim txtHobbiesCtl As TextBox = __BuildControltxtHobbies()
            parser.AddParsedSubObject(txtHobbiesCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(559934, 280, False))
            Dim txtEducationCtl As TextBox = __BuildControltxtEducation()
            parser.AddParsedSubObject(txtEducationCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(560214, 286, False))
            Dim txtLastSchoolCtl As TextBox = __BuildControltxtLastSchool()
            parser.AddParsedSubObject(txtLastSchoolCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(560500, 286, False))
            Dim txtPoliticalPartiesCtl As TextBox = __BuildControltxtPoliticalParties()
            parser.AddParsedSubObject(txtPoliticalPartiesCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(560786, 280, False))
            Dim txtJobCtl As TextBox = __BuildControltxtJob()
            parser.AddParsedSubObject(txtJobCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(561066, 280, False))
            Dim txtNationCtl As TextBox = __BuildControltxtNation()
            parser.AddParsedSubObject(txtNationCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(561346, 280, False))
            Dim txtNativePlaceCtl As TextBox = __BuildControltxtNativePlace()
            parser.AddParsedSubObject(txtNativePlaceCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(561626, 286, False))
            Dim txtBirthDateCtl As TextBox = __BuildControltxtBirthDate()
            parser.AddParsedSubObject(txtBirthDateCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(561912, 286, False))
            ' Only whitespace separates the avatar URL box and dplPic, so they render next to each
            ' other in the same stretch of markup.
            Dim txtAvatarUrlCtl As TextBox = __BuildControltxtAvatarUrl()
            parser.AddParsedSubObject(txtAvatarUrlCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim dplPicCtl As DropDownList = __BuildControldplPic()
            parser.AddParsedSubObject(dplPicCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(562198, 286, False))
            Dim txtAvatarWidthCtl As TextBox = __BuildControltxtAvatarWidth()
            parser.AddParsedSubObject(txtAvatarWidthCtl)
            ' "px *" is a plain literal, not a resource slice, so code joins the width and height
            ' boxes, and the next slice starts at 562198 + 286 = 562484.
            parser.AddParsedSubObject(New LiteralControl("px *" & vbCrLf & "                            "))
            Dim txtAvatarHeightCtl As TextBox = __BuildControltxtAvatarHeight()
            parser.AddParsedSubObject(txtAvatarHeightCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(562484, 288, False))
            Dim txtCharacterCtl As TextBox = __BuildControltxtCharacter()
            parser.AddParsedSubObject(txtCharacterCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(562772, 286, False))
            Dim txtIntroductionCtl As TextBox = __BuildControltxtIntroduction()
            parser.AddParsedSubObject(txtIntroductionCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(563058, 301, False))
            Dim rblSignStatusCtl As RadioButtonList = __BuildControlrblSignStatus()
            ' rblSignStatus is built here in the content area, yet the navigator render method
            ' writes its ClientID, so both areas depend on this control and its ID.
            parser.AddParsedSubObject(rblSignStatusCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(563359, 304, False))
            Dim txtSignatureCtl As TextBox = __BuildControltxtSignature()
            parser.AddParsedSubObject(txtSignatureCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(563663, 488, False))
            Dim txtLocationCtl As TextBox = __BuildControltxtLocation()
            parser.AddParsedSubObject(txtLocationCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(564151, 286, False))
            Dim txtAddressCtl As TextBox = __BuildControltxtAddress()
            parser.AddParsedSubObject(txtAddressCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(564437, 280, False))
            Dim txtPostNumCtl As TextBox = __BuildControltxtPostNum()
            parser.AddParsedSubObject(txtPostNumCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(564717, 280, False))
            Dim txtTelphoneCtl As TextBox = __BuildControltxtTelphone()
            parser.AddParsedSubObject(txtTelphoneCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(564997, 295, False))
            Dim txtYahooIMCtl As TextBox = __BuildControltxtYahooIM()
            parser.AddParsedSubObject(txtYahooIMCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(565292, 285, False))
            Dim txtSkypeCtl As TextBox = __BuildControltxtSkype()
            parser.AddParsedSubObject(txtSkypeCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(565577, 280, False))
            Dim txtMobileCtl As TextBox = __BuildControltxtMobile()
            parser.AddParsedSubObject(txtMobileCtl)
            ' These two slices, around txtMSN and txtQQ, pass True for the ASCII-only flag; the
            ' surrounding slices pass False.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(565857, 277, True))
            Dim txtMSNCtl As TextBox = __BuildControltxtMSN()
            parser.AddParsedSubObject(txtMSNCtl)
            ' 565857 + 277 = 566134 and 566134 + 276 = 566410, so switching the ASCII-only flag
            ' does not shift the offsets of the slices that follow.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(566134, 276, True))
            Dim txtQQCtl As TextBox = __BuildControltxtQQ()
            parser.AddParsedSubObject(txtQQCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(566410, 280, False))
            Dim txtWebsiteCtl As TextBox = __BuildControltxtWebsite()
            parser.AddParsedSubObject(txtWebsiteCtl)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(566690, 280, False))
            Dim txtFaxCtl As TextBox = __BuildControltxtFax()
            parser.AddParsedSubObject(txtFaxCtl)
            ' This slice runs from 566970 up to 566970 + 483 = 567453 and is the last resource
            ' slice; every literal from here to the end of the method is built in code.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(566970, 483, False))
            Dim txtScoreCtl As TextBox = __BuildControltxtScore()
            parser.AddParsedSubObject(txtScoreCtl)
            ' The literal "(公式)" ("formula") sits between the score box and lblRegular.
            parser.AddParsedSubObject(New LiteralControl("(公式)"))
            Dim lblRegularCtl As Label = __BuildControllblRegular()
            parser.AddParsedSubObject(lblRegularCtl)
            ' Closes the score row and opens the caption cell of the first extra score row. The
            ' same close-row, open-caption literal follows each of the eight rows.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                            "))
            Dim label1Ctl As Label = __BuildControlLabel1()
            parser.AddParsedSubObject(label1Ctl)
            ' Moves from the caption cell to the input cell, which holds the box, its tip span and
            ' its validator container in that order.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
            Dim txtExtScore1Ctl As TextBox = __BuildControltxtExtScore1()
            parser.AddParsedSubObject(txtExtScore1Ctl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim txtExtScore1TipCtl As HtmlGenericControl = __BuildControltxtExtScore1Tip()
            parser.AddParsedSubObject(txtExtScore1TipCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim validatorContainer8Ctl As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer8()
            ' Each score row adds label, box, tip and container, framed by the open-caption and
            ' caption-to-input literals. Adding a ninth row means copying those literals and all
            ' four builders, and the base class needs fields for the new controls.
            parser.AddParsedSubObject(validatorContainer8Ctl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                            "))
            Dim label2Ctl As Label = __BuildControlLabel2()
            parser.AddParsedSubObject(label2Ctl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
            Dim txtExtScore2Ctl As TextBox = __BuildControltxtExtScore2()
            parser.AddParsedSubObject(txtExtScore2Ctl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim txtExtScore2TipCtl As HtmlGenericControl = __BuildControltxtExtScore2Tip()
            parser.AddParsedSubObject(txtExtScore2TipCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim validatorContainer6Ctl As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer6()
            parser.AddParsedSubObject(validatorContainer6Ctl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                            "))
            Dim label3Ctl As Label = __BuildControlLabel3()
            parser.AddParsedSubObject(label3Ctl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
            Dim txtExtScore3Ctl As TextBox = __BuildControltxtExtScore3()
            parser.AddParsedSubObject(txtExtScore3Ctl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim txtExtScore3TipCtl As HtmlGenericControl = __BuildControltxtExtScore3Tip()
            parser.AddParsedSubObject(txtExtScore3TipCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim validatorContainer7Ctl As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer7()
            parser.AddParsedSubObject(validatorContainer7Ctl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                            "))
            Dim label4Ctl As Label = __BuildControlLabel4()
            parser.AddParsedSubObject(label4Ctl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
            Dim txtExtScore4Ctl As TextBox = __BuildControltxtExtScore4()
            parser.AddParsedSubObject(txtExtScore4Ctl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim txtExtScore4TipCtl As HtmlGenericControl = __BuildControltxtExtScore4Tip()
            parser.AddParsedSubObject(txtExtScore4TipCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim validatorContainer100Ctl As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer100()
            parser.AddParsedSubObject(validatorContainer100Ctl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                            "))
            Dim label5Ctl As Label = __BuildControlLabel5()
            parser.AddParsedSubObject(label5Ctl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
            Dim txtExtScore5Ctl As TextBox = __BuildControltxtExtScore5()
            parser.AddParsedSubObject(txtExtScore5Ctl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim txtExtScore5TipCtl As HtmlGenericControl = __BuildControltxtExtScore5Tip()
            parser.AddParsedSubObject(txtExtScore5TipCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim validatorContainer67Ctl As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer67()
            parser.AddParsedSubObject(validatorContainer67Ctl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                            "))
            Dim label6Ctl As Label = __BuildControlLabel6()
            parser.AddParsedSubObject(label6Ctl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
            Dim txtExtScore6Ctl As TextBox = __BuildControltxtExtScore6()
            parser.AddParsedSubObject(txtExtScore6Ctl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim txtExtScore6TipCtl As HtmlGenericControl = __BuildControltxtExtScore6Tip()
            parser.AddParsedSubObject(txtExtScore6TipCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim validatorContainer68Ctl As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer68()
            parser.AddParsedSubObject(validatorContainer68Ctl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                            "))
            Dim label7Ctl As Label = __BuildControlLabel7()
            parser.AddParsedSubObject(label7Ctl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
            Dim txtExtScore7Ctl As TextBox = __BuildControltxtExtScore7()
            parser.AddParsedSubObject(txtExtScore7Ctl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim txtExtScore7TipCtl As HtmlGenericControl = __BuildControltxtExtScore7Tip()
            parser.AddParsedSubObject(txtExtScore7TipCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim validatorContainer9Ctl As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer9()
            parser.AddParsedSubObject(validatorContainer9Ctl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    <tr>" & vbCrLf & "                        <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                            "))
            Dim label8Ctl As Label = __BuildControlLabel8()
            parser.AddParsedSubObject(label8Ctl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td>" & vbCrLf & "                            "))
            Dim txtExtScore8Ctl As TextBox = __BuildControltxtExtScore8()
            parser.AddParsedSubObject(txtExtScore8Ctl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim txtExtScore8TipCtl As HtmlGenericControl = __BuildControltxtExtScore8Tip()
            parser.AddParsedSubObject(txtExtScore8TipCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim validatorContainer10Ctl As Global.Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer10()
            parser.AddParsedSubObject(validatorContainer10Ctl)
            ' Closes the score table and the form panels, then opens the submit area. The buttons
            ' follow in this order: submit, back, then the hidden point-calculation button.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                </table>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
            Dim btnOkCtl As Global.Tordevik.Control.Button = __BuildControlbtnOk()
            parser.AddParsedSubObject(btnOkCtl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim button6Ctl As Global.Tordevik.Control.Button = __BuildControlButton6()
            parser.AddParsedSubObject(button6Ctl)
            ' countBtn starts hidden. The server markup never shows it, so making btnCount visible
            ' is left to client script.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <span id=""countBtn"" style=""display: none;"">" & vbCrLf & "                "))
            Dim btnCountCtl As Global.Tordevik.Control.Button = __BuildControlbtnCount()
            parser.AddParsedSubObject(btnCountCtl)
            ' This literal closes the submit area and the outer wrapper div, so the summary added
            ' next sits outside both.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </span>" & vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
            ' The summary is added last, after the submit area. It must exist in the tree for the
            ' containers' ContainerId to point at it.
            Dim summary1Ctl As Global.Tordevik.Control.Validator.ValidatorSummary = __BuildControlsummary1()
            parser.AddParsedSubObject(summary1Ctl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Sets page-level settings and registers the two content areas; it creates no form control
        ''' itself.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As admin_users_edituser_aspx)
            ' The path is resolved relative to this page, so "../form.master" is
            ' ~/admin/form.master, the same file listed in the dependencies.
            __ctrl.MasterPageFile = "../form.master"
            ' The title reads "untitled page"; the master page or code-behind may change it later.
            __ctrl.Title = "无标题页"
            ' InitializeCulture runs here, before any control of either content area is created.
            Me.InitializeCulture()
            ' The names "navigator" and "content" must match ContentPlaceHolder IDs in the master
            ' page. ASP.NET throws when a content template names a placeholder the master does not
            ' have.
            MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            ' Neither content builder runs here. CompiledTemplateBuilder only stores the delegate,
            ' and the method runs when the master page instantiates the matching placeholder.
            MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            ' A content page may hold only whitespace outside its Content regions; these two line
            ' breaks are that whitespace.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The base FrameworkInitialize runs first, so whatever it prepares is in place before
            ' the resource pointer is set and the tree is built.
            MyBase.FrameworkInitialize()
            ' The string resource pointer must be set before __BuildControlTree. The
            ' resource-based literals in the content area and the writes in __RenderContent1 read
            ' their slices from it.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            ' Passing Me makes __BuildControlTree configure this same instance. Setting
            ' MasterPageFile there is allowed because it happens before the page's PreInit stage
            ' ends.
            __BuildControlTree(Me)
            ' File dependencies are attached once the control tree exists, from the list the
            ' constructor built on first use.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed value that identifies this page type to the framework. Leave it as
            ' it is.
            Return 426051301
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
            ' ProcessRequest hands the whole request to the base page pipeline; this override adds
            ' no work of its own.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
