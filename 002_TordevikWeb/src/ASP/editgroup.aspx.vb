' Builds the control tree of the admin page for editing a comment vote group: a breadcrumb, a name
' text box with a validator that requires a name and reports to a summary, and submit and back
' buttons whose clicks go to handlers on the base class editgroup. The constructor fills shared
' state once per type, namely the string resource and the wrapped file dependencies.
' FrameworkInitialize then hands that state to the page before building the tree.
' __BuildControlTree sets the master page and registers two content templates. When the framework
' instantiates a template, its method calls the per-control builders in rendering order, and each
' builder also stores its control in the page's field of the same name.
Imports Tordevik.Web
Imports System.Web.UI.HtmlControls
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Tordevik.Web.Manage.Comment

Namespace Global.ASP
    Partial Public Class admin_comment_editgroup_aspx
        Inherits editgroup
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Set after the first constructor run so later instances reuse the two shared values below
        ''' instead of rereading them.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the page's string resource, which CreateResourceBasedLiteralControl reads blocks
        ''' of static markup from.
        ''' </summary>
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, before the once-only block, so each page knows its own path.
            MyBase.AppRelativeVirtualPath = "~/admin/Comment/editgroup.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' The four paths are the page, both master pages in its chain and the footer user
                ' control. A change to any of them counts as a change to this page.
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/admin/Comment/editgroup.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Static breadcrumb markup for the "navigator" content area; it contains no server
            ' controls.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; <a href=""votegrouplist.aspx"">评论投票组</a> &gt; 修改评论投票组" & vbCrLf & "    </div>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtGroupName() As TextBox
            Dim groupNameBox As New TextBox()
            ' Stored in the page field so the base class can read the entered name after postback.
            txtGroupName = groupNameBox
            groupNameBox.TemplateControl = Me
            groupNameBox.ApplyStyleSheetSkin(Me)
            ' The ID must stay equal to ControlToValidate in __BuildControlValidatorContainer1,
            ' which finds the text box by this string.
            groupNameBox.ID = "txtGroupName"
            Return groupNameBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
            ' The message shown when the name input fails this client-side check.
            validator.ErrorMessage = "名称不能为空。"
            Return validator
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control3()
            __ctrl.Add(validator)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer1 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer1"
            ' Points the container at the summary's ID set in __BuildControlsummary1, so the two
            ' IDs must change together.
            container.ContainerId = "summary1"
            container.Nullable = False
            container.ControlToValidate = "txtGroupName"
            ' Fills the container's validator collection with a single InputStringClientValidator
            ' built by __BuildControl__control3.
            __BuildControl__control2(container.Validators)
            Return container
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnOk() As Tordevik.Control.Button
            Dim button As New Tordevik.Control.Button()
            btnOk = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnOk"
            ' Turns on client-side validation for this button. The back button leaves it unset.
            button.EnableClientValidate = True
            button.Text = "提 交"
            ' Removing before adding keeps btnOk_Click attached once even if this builder runs
            ' again on the same button.
            RemoveHandler button.Click, AddressOf MyBase.btnOk_Click
            AddHandler button.Click, AddressOf MyBase.btnOk_Click
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnBack() As Tordevik.Control.Button
            Dim button As New Tordevik.Control.Button()
            btnBack = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnBack"
            button.Text = "返 回"
            ' Same remove-then-add pattern as for btnOk, so btnBack_Click fires once per click.
            RemoveHandler button.Click, AddressOf MyBase.btnBack_Click
            AddHandler button.Click, AddressOf MyBase.btnBack_Click
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlsummary1() As Tordevik.Control.Validator.ValidatorSummary
            Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
            summary1 = summary
            summary.TemplateControl = Me
            summary.ApplyStyleSheetSkin(Me)
            summary.ID = "summary1"
            Return summary
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Takes the leading block of static markup for the form from the string resource by
            ' offset and length. This only works after SetStringResourcePointer has run in
            ' FrameworkInitialize.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(412777, 302, False))
            ' The order of AddParsedSubObject calls in this method is the order the controls
            ' render. Moving a call moves that control relative to the literal markup around it.
            Dim groupNameBox As TextBox = __BuildControltxtGroupName()
            parser.AddParsedSubObject(groupNameBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <span id=""txtGroupNameTip"" class=""msgNormal""></span>" & vbCrLf & "                    "))
            Dim container As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
            parser.AddParsedSubObject(container)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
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

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_comment_editgroup_aspx)
            __ctrl.Title = ""
            ' The path is relative to this page's folder and points to the same form.master listed
            ' in the dependencies.
            __ctrl.MasterPageFile = "../form.master"
            Me.InitializeCulture()
            ' By ASP.NET rules, "navigator" and "content" must match ContentPlaceHolder IDs in the
            ' master page, or the content has nowhere to render.
            MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Must come before __BuildControlTree, because the content template reads markup from
            ' this resource.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            ' Registers the shared dependency list with the page, so a change to any listed file
            ' invalidates this compiled page.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' A fixed value that identifies this page type to the framework.
            Return 1862829677
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class
End Namespace
