' Builds the admin form for adding a vote item: a breadcrumb back to the vote group list, item
' code and item name text boxes each tied to a validator container, an enable check box, submit
' and back buttons, and a validation summary. The constructor fills the shared string resource and
' file dependency list once per type. FrameworkInitialize then hands that resource to the
' instance, builds the control tree, and attaches the dependencies. The tree is placed into two
' content placeholders of form.master. Each builder stores its control in the matching inherited
' field, and the button clicks go to base-class handlers.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
    Public Class admin_comment_addvoteitem_aspx
        Inherits Tordevik.Web.Manage.Comment.addvoteitem
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Becomes True once the first instance has filled the two shared fields below, so later
        ''' instances skip reading the resource and building the dependency list.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Shared string resource read once in the constructor and given to every instance in
        ''' FrameworkInitialize; resource-based literals in the content template read their markup
        ''' from it.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of the files this page depends on, built once and attached to each instance
        ''' after its control tree exists.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()> _
        Public Sub New()
            ' Runs for every instance, outside the one-time block, because each page object needs
            ' its own path.
            MyBase.AppRelativeVirtualPath = "~/admin/Comment/addvoteitem.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' Four entries, indices 0 to 3: this page, its master, that master's own master,
                ' and the footer user control.
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/Comment/addvoteitem.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Shadows the inherited Profile to return the request's profile typed as DefaultProfile;
        ''' the CType cast throws if Context.Profile is some other type.
        ''' </summary>
        Protected Shadows ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        ''' <summary>
        ''' Shadows the inherited member to give the current request's HttpApplication.
        ''' </summary>
        Protected Shadows ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        ''' <summary>
        ''' Breadcrumb link between the group list link and the closing text; it gets no Text or
        ''' NavigateUrl here.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControlHyperLinkItem() As HyperLink
            Dim link As New HyperLink()
            HyperLinkItem = link
            link.TemplateControl = Me
            ' The stylesheet skin is applied before ID and the explicit properties are set, so
            ' values set afterwards win over the skin.
            link.ApplyStyleSheetSkin(Me)
            link.ID = "HyperLinkItem"
            Return link
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; <a href=""votegrouplist.aspx"">评论投票组</a> &gt;"))
            Dim itemLink As HyperLink = __BuildControlHyperLinkItem()
            parser.AddParsedSubObject(itemLink)
            parser.AddParsedSubObject(New LiteralControl("&gt; 新增投票项" & vbCrLf & "    </div>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtItemCode() As TextBox
            Dim box As New TextBox()
            txtItemCode = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtItemCode"
            Return box
        End Function

        ''' <summary>
        ''' Validator carrying the message reported when the item code box is empty.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
            validator.ErrorMessage = "项目编号不能为空"
            Return validator
        End Function

        ''' <summary>
        ''' Puts that single validator into the Validators collection of the item code container.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control3()
            __ctrl.Add(validator)
        End Sub

        ''' <summary>
        ''' Ties the item code box to its validator: ControlToValidate must match the ID given in
        ''' __BuildControltxtItemCode, and ContainerId must match the summary built last in the
        ''' content template, so renaming either control means changing these strings too.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControlValidatorContainer2() As Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer2 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer2"
            container.ContainerId = "summary1"
            container.Nullable = False
            container.ControlToValidate = "txtItemCode"
            __BuildControl__control2(container.Validators)
            Return container
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtItemName() As TextBox
            Dim box As New TextBox()
            txtItemName = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "txtItemName"
            Return box
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control5() As Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
            validator.ErrorMessage = "项目名称不能为空"
            Return validator
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control4(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control5()
            __ctrl.Add(validator)
        End Sub

        ''' <summary>
        ''' Same setup as ValidatorContainer2 but for txtItemName with the name-empty message; both
        ''' containers report into summary1.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer1 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer1"
            container.ContainerId = "summary1"
            container.Nullable = False
            container.ControlToValidate = "txtItemName"
            __BuildControl__control4(container.Validators)
            Return container
        End Function

        ''' <summary>
        ''' Starts checked, so a new item is enabled unless the user clears the box.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControlCheckBoxIsEnable() As CheckBox
            Dim box As New CheckBox()
            CheckBoxIsEnable = box
            box.TemplateControl = Me
            box.ApplyStyleSheetSkin(Me)
            box.ID = "CheckBoxIsEnable"
            box.Checked = True
            box.Text = "是否启用"
            Return box
        End Function

        ''' <summary>
        ''' Only this button has EnableClientValidate set; btnBack does not.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnOk() As Tordevik.Control.Button
            Dim button As New Tordevik.Control.Button()
            btnOk = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnOk"
            button.EnableClientValidate = True
            button.Text = "提 交"
            ' Removing before adding leaves exactly one subscription of btnOk_Click on the button.
            RemoveHandler button.Click, AddressOf MyBase.btnOk_Click
            AddHandler button.Click, AddressOf MyBase.btnOk_Click
            Return button
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnBack() As Tordevik.Control.Button
            Dim button As New Tordevik.Control.Button()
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
        ''' Its ID must stay summary1, the ContainerId both validator containers name.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Function __BuildControlsummary1() As Tordevik.Control.Validator.ValidatorSummary
            Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
            summary1 = summary
            summary.TemplateControl = Me
            summary.ApplyStyleSheetSkin(Me)
            summary.ID = "summary1"
            Return summary
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(418051, 308, False))
            Dim itemCodeBox As TextBox = __BuildControltxtItemCode()
            parser.AddParsedSubObject(itemCodeBox)
            ' The tip span is plain HTML, not a server control, so server code has no field for
            ' it.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <span id=""txtItemCodeTip"" class=""msgNormal""></span>" & vbCrLf & "                    "))
            Dim itemCodeContainer As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer2()
            parser.AddParsedSubObject(itemCodeContainer)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 150px;"">" & vbCrLf & "                    项目名称" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim itemNameBox As TextBox = __BuildControltxtItemName()
            parser.AddParsedSubObject(itemNameBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <span id=""txtItemNameTip"" class=""msgNormal""></span>" & vbCrLf & "                    "))
            Dim itemNameContainer As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
            parser.AddParsedSubObject(itemNameContainer)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 150px;"">" & vbCrLf & "                    是否启用" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim enableBox As CheckBox = __BuildControlCheckBoxIsEnable()
            parser.AddParsedSubObject(enableBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
            Dim okButton As Tordevik.Control.Button = __BuildControlbtnOk()
            parser.AddParsedSubObject(okButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            &nbsp;" & vbCrLf & "            "))
            Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
            parser.AddParsedSubObject(backButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
            Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsummary1()
            parser.AddParsedSubObject(summary)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' Sets form.master, one folder up, as master and registers the two templates by
        ''' placeholder name; the builder methods run only when the master instantiates these
        ''' templates.
        ''' </summary>
        <DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As admin_comment_addvoteitem_aspx)
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "../form.master"
            Me.InitializeCulture()
            ' The placeholder name strings must match the ContentPlaceHolder IDs in form.master
            ' for the content to appear.
            MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Must come before __BuildControlTree, so the resource-based literal in the content
            ' template can find its text.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            ' Dependencies are attached after the tree is built, reusing the list shared by all
            ' instances.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            ' Fixed value identifying this page type.
            Return 1373288872
        End Function

        <DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Adds nothing; the base class does the whole request.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
