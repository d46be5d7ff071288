' Builds the role-editing page at ~/admin/Roles/edit.aspx inside the ../form.master master page,
' wiring each control into a field of the inherited edit class. The tree fills two placeholders:
' navigator gets a static breadcrumb, and content gets nine controls. A render delegate writes
' those nine controls by index, between slices of the shared resource and an inline script. A
' ValidatorContainer ties the role-name box to a non-empty check, an Ajax check and the summary1
' control. The OK button runs that client validation before posting to btnOk_Click. Shared
' resource and dependency fields are filled once in the constructor and applied by
' FrameworkInitialize on every instance.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace Global.ASP

    Partial Class admin_roles_edit_aspx
        Inherits Tordevik.Web.Manage.Roles.edit
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Guards one-time setup of the two shared fields below. Only the first page instance in
        ''' the application reads the resource and builds the dependency list.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Roles/edit.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' Upper bound 3 gives four entries: the page, both master pages in its chain, and
                ' the footer user control. A change to any of them is tracked for this page.
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/admin/Roles/edit.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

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

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Fills the navigator placeholder with a fixed breadcrumb whose link points to
            ' list.aspx in the same folder.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; <a href=""list.aspx"">用户组管理</a> &gt; 修改用户组</div>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtRoleName() As TextBox
            Dim ctrl As New TextBox()
            ' Each builder stores its control in the matching page field before returning it, so
            ' the base class handlers work on the same instance that is placed in the tree.
            txtRoleName = ctrl
            ctrl.TemplateControl = Me
            ' Applies the stylesheet theme skin when the control is created. The hidden field,
            ' span and literal builders below skip this step.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtRoleName"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtRoleNameOld() As HiddenField
            Dim ctrl As New HiddenField()
            txtRoleNameOld = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtRoleNameOld"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtRoleNameTip() As HtmlGenericControl
            ' Rendered as a span element carrying the ID txtRoleNameTip.
            Dim ctrl As New HtmlGenericControl("span")
            txtRoleNameTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtRoleNameTip"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
            ' Rejects an empty role name on the client and shows this message.
            validator.ErrorMessage = "用户组名称不能为空"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control4() As Tordevik.Control.Validator.AjaxClientValidator
            Dim validator As New Tordevik.Control.Validator.AjaxClientValidator()
            validator.ErrorMessage = "用户组名已经存在"
            ' Callback and BeforeAjaxCall are passed as string names, not as delegates.
            validator.Callback = "func"
            validator.BeforeAjaxCall = "beforecall"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim inputValidator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control3()
            ' Validators are added in this order: the non-empty check first, then the Ajax name
            ' check.
            __ctrl.Add(inputValidator)
            Dim ajaxValidator As Tordevik.Control.Validator.AjaxClientValidator = __BuildControl__control4()
            __ctrl.Add(ajaxValidator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer1 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer1"
            ' ContainerId matches the ID set on the summary control built later in the same
            ' content block.
            container.ContainerId = "summary1"
            container.Nullable = False
            container.Description = "请填写用户组名称"
            ' Names the role-name box by its server ID, which must stay equal to the ID set in
            ' __BuildControltxtRoleName.
            container.ControlToValidate = "txtRoleName"
            __BuildControl__control2(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtDescrible() As TextBox
            Dim ctrl As New TextBox()
            txtDescrible = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtDescrible"
            ctrl.TextMode = TextBoxMode.MultiLine
            ctrl.Rows = 10
            ' An explicit pixel height is set alongside Rows and Columns.
            ctrl.Height = New Unit(50.0R, UnitType.Pixel)
            ctrl.Columns = 50
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlLiteralIsAdmin() As Literal
            Dim ctrl As New Literal()
            LiteralIsAdmin = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "LiteralIsAdmin"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlbtnOk() As Tordevik.Control.Button
            Dim ctrl As New Tordevik.Control.Button()
            btnOk = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnOk"
            ' Only the OK button turns on client validation, so Back can post even when the role
            ' name is empty or already taken.
            ctrl.EnableClientValidate = True
            ctrl.Text = "提 交"
            ' Removing before adding keeps btnOk_Click attached to this button exactly once.
            RemoveHandler ctrl.Click, AddressOf MyBase.btnOk_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnOk_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlbtnBack() As Tordevik.Control.Button
            Dim ctrl As New Tordevik.Control.Button()
            btnBack = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnBack"
            ctrl.Text = "返 回"
            RemoveHandler ctrl.Click, AddressOf MyBase.btnBack_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnBack_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlsummary1() As Tordevik.Control.Validator.ValidatorSummary
            Dim ctrl As New Tordevik.Control.Validator.ValidatorSummary()
            summary1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "summary1"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            ' The order of these adds fixes each control's index: 0 role name, 1 old name, 2 tip,
            ' 3 validator container, 4 description, 5 admin literal, 6 OK, 7 Back, 8 summary.
            ' __RenderContent2 relies on those indexes, so inserting or reordering a control here
            ' needs the same change there.
            Dim roleName As TextBox = __BuildControltxtRoleName()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(roleName)
            Dim roleNameOld As HiddenField = __BuildControltxtRoleNameOld()
            parser.AddParsedSubObject(roleNameOld)
            Dim roleNameTip As HtmlGenericControl = __BuildControltxtRoleNameTip()
            parser.AddParsedSubObject(roleNameTip)
            Dim container As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
            parser.AddParsedSubObject(container)
            Dim describle As TextBox = __BuildControltxtDescrible()
            parser.AddParsedSubObject(describle)
            Dim isAdmin As Literal = __BuildControlLiteralIsAdmin()
            parser.AddParsedSubObject(isAdmin)
            Dim okButton As Tordevik.Control.Button = __BuildControlbtnOk()
            parser.AddParsedSubObject(okButton)
            Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
            parser.AddParsedSubObject(backButton)
            Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsummary1()
            parser.AddParsedSubObject(summary)
            ' Replaces normal child rendering with __RenderContent2, so this placeholder emits
            ' only what that method writes.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent2))
        End Sub

        Private Sub __RenderContent2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            ' Writes the stretch of the shared UTF-8 string resource given by offset and length.
            ' These slices, together with the literal writes, form the surrounding markup and
            ' script.
            MyBase.WriteUTF8ResourceString(__w, 402954, 309, False)
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(2).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(3).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 403263, 282, True)
            ' The script receives the rendered ClientID, not the server ID. Its selector then
            ' still finds the box after the master page's naming containers add their prefixes to
            ' the ID.
            __w.Write(txtRoleName.ClientID)
            ' The script trims the new name, then reads the old name from the hidden field, again
            ' through its ClientID.
            __w.Write(""").val().trim();" & vbCrLf & "                            var rolenameold = $(""#")
            __w.Write(txtRoleNameOld.ClientID)
            MyBase.WriteUTF8ResourceString(__w, 403545, 716, False)
            parameterContainer.Controls(4).RenderControl(__w)
            MyBase.WriteUTF8ResourceString(__w, 404261, 302, False)
            parameterContainer.Controls(5).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
            parameterContainer.Controls(6).RenderControl(__w)
            __w.Write(vbCrLf & "            &nbsp;" & vbCrLf & "            ")
            parameterContainer.Controls(7).RenderControl(__w)
            __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
            parameterContainer.Controls(8).RenderControl(__w)
            __w.Write(vbCrLf)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As admin_roles_edit_aspx)
            ' Resolved against the page's folder ~/admin/Roles, this names ~/admin/form.master,
            ' the same file listed second in the dependencies.
            __ctrl.MasterPageFile = "../form.master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            ' The keys navigator and content must match placeholder IDs in the master page. Each
            ' template is built from its method when the master instantiates it.
            MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            ' Only whitespace literals sit outside the content templates.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The pointer is set before the tree is built, because __RenderContent2 writes slices
            ' of this resource at render time.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1831598606
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
