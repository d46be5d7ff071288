' Builds the add-template-file dialog inside the "content" region of the form master page. The
' dialog holds a name box, a hidden path field, a tip span, a validator container, a submit button
' and a validation summary. The framework calls FrameworkInitialize, which builds the control tree
' and registers a content template. That template's builder creates the six controls and hands
' rendering to __RenderContent2. The render method interleaves static markup with the six children
' by index and emits a submitdata script that reads the path and name by client ID and passes them
' to ok().
Imports Tordevik.Web
Namespace Global.ASP
    Public Class admin_dialog_addtemplefile_aspx
        Inherits Tordevik.Web.Manage.Dialog.addtemplefile
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Set once the first instance has loaded the string resource and dependency list; later
        ''' instances skip that work and reuse the shared values below.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Shared handle to the page's static markup; FrameworkInitialize points each instance at
        ''' it before anything is written from the resource.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of the files this page depends on, added to every instance in
        ''' FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Sets the virtual path on every instance, but fills the shared resource and dependency
        ''' fields only on the first construction.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Dialog/addtemplefile.aspx"
            If Not admin_dialog_addtemplefile_aspx.__initialized Then
                admin_dialog_addtemplefile_aspx.__stringResource = MyBase.ReadStringResource()
                ' Four slots, indices 0 to 3: the page itself, both master pages in its chain, and
                ' the footer user control.
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/Dialog/addtemplefile.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                admin_dialog_addtemplefile_aspx.__fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                admin_dialog_addtemplefile_aspx.__initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Casts the request's profile to the default profile type; it reads Context, so it only
        ''' has a value during a request.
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
        ''' Stores the new box in the inherited txtNewsName field, which the render script reads for
        ''' its client ID; the ID set here is what ControlToValidate in ValidatorContainer2 names.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtNewsName() As Tordevik.Control.TextBox
            Dim ctrl As Tordevik.Control.TextBox = New Tordevik.Control.TextBox()
            txtNewsName = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "txtNewsName"
            Return ctrl
        End Function

        ''' <summary>
        ''' Hidden field whose client ID the submit script uses to read the 'path' value passed to
        ''' ok().
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlhiddenPath() As System.Web.UI.WebControls.HiddenField
            Dim ctrl As System.Web.UI.WebControls.HiddenField = New System.Web.UI.WebControls.HiddenField()
            hiddenPath = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "hiddenPath"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControltxtNewsNameTip() As System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctrl As System.Web.UI.HtmlControls.HtmlGenericControl = New System.Web.UI.HtmlControls.HtmlGenericControl("span")
            txtNewsNameTip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "txtNewsNameTip"
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds a string validator with bounds 0 and 200 and a fixed error message; it reaches
        ''' the page only through ValidatorContainer2's Validators collection.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = New Tordevik.Control.Validator.InputStringClientValidator()
            validator.LowerBound = 0
            validator.UpperBound = 200
            validator.ErrorMessage = "请输入正确的文件名称。"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = Me.__BuildControl__control3()
            __ctrl.Add(validator)
        End Sub

        ''' <summary>
        ''' The container links controls by string IDs: ControlToValidate must equal the name box's
        ''' ID and ContainerId must equal the summary's ID, so renaming either control breaks the
        ''' link. The container is 150 pixels wide and carries the field description shown with its
        ''' messages.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlValidatorContainer2() As Tordevik.Control.Validator.ValidatorContainer
            Dim ctrl As Tordevik.Control.Validator.ValidatorContainer = New Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer2 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ValidatorContainer2"
            ctrl.Width = New System.Web.UI.WebControls.Unit(150.0R, System.Web.UI.WebControls.UnitType.Pixel)
            ctrl.ContainerId = "sumMenu"
            ctrl.Description = "模板文件名称"
            ctrl.ControlToValidate = "txtNewsName"
            Me.__BuildControl__control2(ctrl.Validators)
            Return ctrl
        End Function

        ''' <summary>
        ''' The click posts back to the inherited btnAdd_Click; removing the handler before adding
        ''' it keeps exactly one subscription even if this runs twice on the same control.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlbtnAdd() As Tordevik.Control.Button
            Dim ctrl As Tordevik.Control.Button = New Tordevik.Control.Button()
            btnAdd = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnAdd"
            CType(ctrl, System.Web.UI.IAttributeAccessor).SetAttribute("class", "button")
            ctrl.Text = "提交"
            ctrl.EnableClientValidate = True
            RemoveHandler ctrl.Click, AddressOf MyBase.btnAdd_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnAdd_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlsumMenu() As Tordevik.Control.Validator.ValidatorSummary
            Dim ctrl As Tordevik.Control.Validator.ValidatorSummary = New Tordevik.Control.Validator.ValidatorSummary()
            sumMenu = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "sumMenu"
            Return ctrl
        End Function

        ''' <summary>
        ''' The order of these AddParsedSubObject calls fixes child indices 0 to 5 (name box, hidden
        ''' path, tip, validator container, button, summary) that __RenderContent2 relies on.
        ''' Inserting or reordering a control here shifts those indices, and each slot would then
        ''' render the wrong control.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim nameBox As Tordevik.Control.TextBox = Me.__BuildControltxtNewsName()
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(nameBox)
            Dim pathField As System.Web.UI.WebControls.HiddenField = Me.__BuildControlhiddenPath()
            parser.AddParsedSubObject(pathField)
            Dim tipSpan As System.Web.UI.HtmlControls.HtmlGenericControl = Me.__BuildControltxtNewsNameTip()
            parser.AddParsedSubObject(tipSpan)
            Dim validatorBox As Tordevik.Control.Validator.ValidatorContainer = Me.__BuildControlValidatorContainer2()
            parser.AddParsedSubObject(validatorBox)
            Dim addButton As Tordevik.Control.Button = Me.__BuildControlbtnAdd()
            parser.AddParsedSubObject(addButton)
            Dim summary As Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsumMenu()
            parser.AddParsedSubObject(summary)
            ' With a render delegate set, the container no longer renders its children in
            ' sequence; __RenderContent2 alone decides where each one appears.
            __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf Me.__RenderContent2))
        End Sub

        Private Sub __RenderContent2(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
            ' Writes a block of static markup straight from the shared string resource, at the
            ' given position and length, ahead of the first control.
            MyBase.WriteUTF8ResourceString(__w, 444925, 292, False)
            parameterContainer.Controls(0).RenderControl(__w)
            ' The .tordevik suffix is shown as fixed text after the box, so the user types only the
            ' base name.
            __w.Write(".tordevik" & vbCrLf & "                    " & vbCrLf & "                    " & vbCrLf & "                    ")
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(2).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(3).RenderControl(__w)
            ' Closes the cell, row and table, then opens the submit area so the server button sits
            ' next to a plain back button that calls cancel().
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>            " & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
            parameterContainer.Controls(4).RenderControl(__w)
            __w.Write(vbCrLf & "            <input type=""button"" class=""button"" value=""返回"" onclick=""cancel()"" />" & vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    ")
            parameterContainer.Controls(5).RenderControl(__w)
            ' The script uses live client IDs instead of fixed IDs because the controls sit inside
            ' the master's content region and their rendered IDs carry its prefixes.
            __w.Write(vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "        function submitdata() {" & vbCrLf & "            " & vbCrLf & "            data = {}; " & vbCrLf & "            data['path'] = $(""#")
            __w.Write(hiddenPath.ClientID)
            __w.Write(""").val();" & vbCrLf & "            data['fileName'] = $(""#")
            __w.Write(txtNewsName.ClientID)
            ' The suffix is appended here as well. Typing "index" submits fileName
            ' "index.tordevik", and an empty box submits ".tordevik".
            __w.Write(""").val() + "".tordevik"";" & vbCrLf & "            ok(data);" & vbCrLf & "        }" & vbCrLf & "    </script>" & vbCrLf)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As admin_dialog_addtemplefile_aspx)
            ' The master path is relative to this page's folder, so "../form.master" resolves to
            ' the admin folder's form master listed in the dependencies.
            __ctrl.MasterPageFile = "../form.master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            ' Only registers the builder for the "content" placeholder; the six controls are
            ' created when the master instantiates that template.
            MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' The resource pointer must be set before the tree is built and rendered, because the
        ''' render method writes from that resource.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(admin_dialog_addtemplefile_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(admin_dialog_addtemplefile_aspx.__fileDependencies)
        End Sub

        ''' <summary>
        ''' Fixed value the page framework uses to identify this page type.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1022624344
        End Function

        ''' <summary>
        ''' Passes the request unchanged to the base page, which runs the full page lifecycle.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
