' Builds the admin change-password page on top of its base page class. The constructor records the
' page's virtual path and, the first time any instance is built, loads a string resource and the
' page's file dependencies into shared fields. FrameworkInitialize then gives that resource to the
' base page, builds the control tree and attaches the dependencies. The tree sets the master page
' and registers two deferred content templates: a breadcrumb for the navigator slot, and a form
' for the content slot. The form holds old, new and confirm password boxes, each with a tip div
' and a validator container reporting to summary1, plus submit and back buttons wired to
' base-class handlers.
Imports Tordevik.Web
Namespace Global.ASP
    Public Class admin_profile_editpwd_aspx
        Inherits Tordevik.Web.Manage.profile.editpwd
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance of this page class. It is False until the first constructor run
        ''' fills the two fields below, so later instances skip reading the resource and building
        ''' the dependency list again.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Read once in the constructor. FrameworkInitialize hands it to the base page so that
        ''' CreateResourceBasedLiteralControl in the content builders has text to draw from.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the four dependency paths, built once and attached to each new instance
        ''' in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            ' Set on every instance, outside the shared check, so relative paths such as
            ' ../form.master resolve against ~/admin/profile/.
            MyBase.AppRelativeVirtualPath = "~/admin/profile/editpwd.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' An upper bound of 3 gives four slots, 0 to 3: the page itself, both master pages
                ' and the footer user control. Adding a dependency means raising this bound as
                ' well.
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/profile/editpwd.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Typed access to the request's profile. The CType throws if Context.Profile is some other
        ''' profile type; Nothing passes through as Nothing.
        ''' </summary>
        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Shortcut to the HttpApplication object serving the current request.
        ''' </summary>
        Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        ''' <summary>
        ''' Fills the navigator slot with a fixed breadcrumb ("Home &gt; Change password") and an
        ''' empty div. It runs when the master page instantiates the template, not when
        ''' __BuildControlTree registers it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页  &gt; 修改密码" & vbCrLf & "    </div>" & vbCrLf & "    <div visible=""false""></div>" & vbCrLf))
        End Sub

        ''' <summary>
        ''' Creates the old-password box and stores it in txtOldPwd before returning, so the page's
        ''' handlers can read its value. The ID must stay "txtOldPwd" because ValidatorContainer1
        ''' finds the box by that string.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtOldPwd() As System.Web.UI.WebControls.TextBox
            Dim textBox As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            txtOldPwd = textBox
            textBox.TemplateControl = Me
            ' Applies the skin from the page's stylesheet theme, if one is set, to this control;
            ' the other builders repeat the same call.
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtOldPwd"
            Return textBox
        End Function

        ''' <summary>
        ''' Tip div beside the old-password box. Its only child is a whitespace literal, so it shows
        ''' nothing until its content is set elsewhere.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtOldPwdTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim tip As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            txtOldPwdTip = tip
            tip.TemplateControl = Me
            tip.ID = "txtOldPwdTip"
            Dim parser As System.Web.UI.IParserAccessor = tip
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Return tip
        End Function

        ''' <summary>
        ''' Old-password validator with the message "please enter the correct old password". It
        ''' reaches ValidatorContainer1 through __BuildControl__control2.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = New Tordevik.Control.Validator.InputStringClientValidator()
            validator.ErrorMessage = "请填写正确的旧密码"
            Return validator
        End Function

        ''' <summary>
        ''' Adds the single old-password validator to the collection it is given, which is
        ''' ValidatorContainer1.Validators.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control3()
            __ctrl.Add(validator)
        End Sub

        ''' <summary>
        ''' Validation for txtOldPwd. ControlToValidate names the box by ID, and ContainerId names
        ''' summary1, which is built later in the same content template. Renaming either control
        ''' means changing these strings as well.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
            Dim container As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer1 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer1"
            container.ContainerId = "summary1"
            container.Description = "密码"
            container.ControlToValidate = "txtOldPwd"
            __BuildControl__control2(container.Validators)
            Return container
        End Function

        ''' <summary>
        ''' New-password box in password mode. Besides ValidatorContainer2, the comparison validator
        ''' for the confirm box refers to it by the ID "txtPassword".
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtPassword() As System.Web.UI.WebControls.TextBox
            Dim textBox As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            txtPassword = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtPassword"
            textBox.TextMode = System.Web.UI.WebControls.TextBoxMode.Password
            Return textBox
        End Function

        ''' <summary>
        ''' Tip div beside the new-password box, holding only whitespace like the other tips.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtPasswordTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim tip As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            txtPasswordTip = tip
            tip.TemplateControl = Me
            tip.ID = "txtPasswordTip"
            Dim parser As System.Web.UI.IParserAccessor = tip
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Return tip
        End Function

        ''' <summary>
        ''' New-password validator with the message "please enter the correct password", added to
        ''' ValidatorContainer2 through __BuildControl__control4.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control5() As Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = New Tordevik.Control.Validator.InputStringClientValidator()
            validator.ErrorMessage = "请填写正确的密码"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control4(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control5()
            __ctrl.Add(validator)
        End Sub

        ''' <summary>
        ''' Same pattern as ValidatorContainer1, applied to txtPassword. It reports to the same
        ''' summary1, so messages from all three rows collect in one place.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlValidatorContainer2() As Tordevik.Control.Validator.ValidatorContainer
            Dim container As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer2 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer2"
            container.ContainerId = "summary1"
            container.Description = "密码"
            container.ControlToValidate = "txtPassword"
            __BuildControl__control4(container.Validators)
            Return container
        End Function

        ''' <summary>
        ''' Confirm-password box, also in password mode. ValidatorContainer3 finds it by the ID
        ''' "txtRePassword".
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtRePassword() As System.Web.UI.WebControls.TextBox
            Dim textBox As System.Web.UI.WebControls.TextBox = New System.Web.UI.WebControls.TextBox()
            txtRePassword = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtRePassword"
            textBox.TextMode = System.Web.UI.WebControls.TextBoxMode.Password
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtRePasswordTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim tip As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("div")
            txtRePasswordTip = tip
            tip.TemplateControl = Me
            tip.ID = "txtRePasswordTip"
            Dim parser As System.Web.UI.IParserAccessor = tip
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Return tip
        End Function

        ''' <summary>
        ''' Comparison validator for the confirm box, with the message "please enter the correct
        ''' confirmation password". DestinationId names txtPassword as the other control in the
        ''' comparison, so that ID must match the new-password box.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control7() As Tordevik.Control.Validator.CompareClientValidator
            Dim validator As Tordevik.Control.Validator.CompareClientValidator = New Tordevik.Control.Validator.CompareClientValidator()
            validator.DestinationId = "txtPassword"
            validator.ErrorMessage = "请填写正确的确认密码"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control6(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.CompareClientValidator = __BuildControl__control7()
            __ctrl.Add(validator)
        End Sub

        ''' <summary>
        ''' Wraps the comparison validator for txtRePassword, with the description "confirm
        ''' password", and reports to summary1.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlValidatorContainer3() As Tordevik.Control.Validator.ValidatorContainer
            Dim container As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer3 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer3"
            container.ContainerId = "summary1"
            container.Description = "确认密码"
            container.ControlToValidate = "txtRePassword"
            __BuildControl__control6(container.Validators)
            Return container
        End Function

        ''' <summary>
        ''' Submit button labelled "submit". EnableClientValidate is set only on this button, not on
        ''' btnBack.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlbtnOk() As Tordevik.Control.Button
            Dim button As Tordevik.Control.Button = New Tordevik.Control.Button()
            btnOk = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnOk"
            button.Text = "提 交"
            button.EnableClientValidate = True
            ' The button is freshly created, so removing first and then adding leaves exactly one
            ' subscription to the base class's btnOk_Click.
            RemoveHandler button.Click, AddressOf MyBase.btnOk_Click
            AddHandler button.Click, AddressOf MyBase.btnOk_Click
            Return button
        End Function

        ''' <summary>
        ''' Back button labelled "back". It uses the same remove-then-add pairing, so the new button
        ''' has exactly one btnBack_Click subscription.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlbtnBack() As Tordevik.Control.Button
            Dim button As Tordevik.Control.Button = New Tordevik.Control.Button()
            btnBack = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnBack"
            button.Text = "返 回"
            RemoveHandler button.Click, AddressOf MyBase.btnBack_Click
            AddHandler button.Click, AddressOf MyBase.btnBack_Click
            Return button
        End Function

        ''' <summary>
        ''' Creates summary1. All three ValidatorContainers name this ID as their ContainerId.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlsummary1() As Tordevik.Control.Validator.ValidatorSummary
            Dim summary As Tordevik.Control.Validator.ValidatorSummary = New Tordevik.Control.Validator.ValidatorSummary()
            summary1 = summary
            summary.TemplateControl = Me
            summary.ApplyStyleSheetSkin(Me)
            summary.ID = "summary1"
            Return summary
        End Function

        ''' <summary>
        ''' Fills the content slot. A leading literal taken from the string resource opens the
        ''' table, then each row interleaves fixed HTML with its box, tip div and validator
        ''' container. The two buttons follow, and summary1 comes after the table closes. Children
        ''' are added in rendering order, so reordering these calls reorders the HTML.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The opening markup comes from the string resource loaded in the constructor. This is
            ' why FrameworkInitialize sets the resource pointer before this template can run.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(367336, 317, False))
            Dim oldPwdBox As System.Web.UI.WebControls.TextBox = __BuildControltxtOldPwd()
            parser.AddParsedSubObject(oldPwdBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim oldPwdTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtOldPwdTip()
            parser.AddParsedSubObject(oldPwdTip)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim oldPwdContainer As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
            parser.AddParsedSubObject(oldPwdContainer)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    新密码" & vbCrLf & "                </td>" & vbCrLf & "                <td style=""width: 30%"">" & vbCrLf & "                    "))
            Dim passwordBox As System.Web.UI.WebControls.TextBox = __BuildControltxtPassword()
            parser.AddParsedSubObject(passwordBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim passwordTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtPasswordTip()
            parser.AddParsedSubObject(passwordTip)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim passwordContainer As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer2()
            parser.AddParsedSubObject(passwordContainer)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    确认密码" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim rePasswordBox As System.Web.UI.WebControls.TextBox = __BuildControltxtRePassword()
            parser.AddParsedSubObject(rePasswordBox)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim rePasswordTip As System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControltxtRePasswordTip()
            parser.AddParsedSubObject(rePasswordTip)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    "))
            Dim rePasswordContainer As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer3()
            parser.AddParsedSubObject(rePasswordContainer)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""center"" colspan=""3"">" & vbCrLf & "                    "))
            Dim okButton As Tordevik.Control.Button = __BuildControlbtnOk()
            parser.AddParsedSubObject(okButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl("                   " & vbCrLf & "                &nbsp;"))
            Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
            parser.AddParsedSubObject(backButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf & "    "))
            ' Added after the closing table and div, so the summary renders below the form rather
            ' than inside a row.
            Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsummary1()
            parser.AddParsedSubObject(summary)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Sets the master page and title, then registers the two content templates. The names
        ''' "navigator" and "content" must match ContentPlaceHolder IDs in the master page, or the
        ''' page fails when the master is applied.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As admin_profile_editpwd_aspx)
            ' Relative to ~/admin/profile/, "../form.master" resolves to ~/admin/form.master,
            ' which is the second entry in the dependency list.
            __ctrl.MasterPageFile = "../form.master"
            ' Title text is "untitled page".
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Needs this order: base initialization, then the resource pointer so resource-backed
        ''' literals can be created, then the control tree, then the dependencies gathered by the
        ''' constructor.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        ''' <summary>
        ''' Returns a fixed integer to the base page; nothing in this class computes it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return -739694727
        End Function

        ''' <summary>
        ''' Passes the request unchanged to the base page.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
