' Renders the admin form for editing one menu operation item inside the form master page. As in
' the other pages, the constructor caches the string resource and dependency list once per type,
' and FrameworkInitialize builds the tree into the "navigator" and "content" areas. In "content",
' a ValidatorContainer ties a client-side string check to txtOperationName and reports into the
' sumMenu summary. btnOk validates on the client before posting to btnOk_Click, and btnReturn
' posts to btnreturn_Click. Two hidden fields carry the module id and module guid, one in each
' content area.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
    ''' <summary>
    ''' Implementing IRequiresSessionState gives each request read-write session access, and
    ''' IHttpHandler lets ASP.NET call ProcessRequest directly.
    ''' </summary>
    Public Class admin_menu_updatemoduleoperation_aspx
        Inherits Tordevik.Web.Manage.[Module].updatemoduleoperation
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across all instances, it lets only the first constructor run read the resource
        ''' and build the dependency list.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Handed to SetStringResourcePointer on every instance; the resource-based literal at the
        ''' top of the form reads its markup from it.
        ''' </summary>
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            ' Set first, so relative paths in this page resolve against ~/admin/Menu/.
            MyBase.AppRelativeVirtualPath = "~/admin/Menu/updatemoduleoperation.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' Declares four slots, indexes 0 through 3, for the page, both master pages and
                ' the footer control.
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/Menu/updatemoduleoperation.aspx"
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

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlHyperLinkOperationList() As HyperLink
            ' Because EnableViewState is False, this link's properties are not kept across
            ' postbacks. Any value set in code, such as NavigateUrl, has to be set again on every
            ' request.
            Dim link As New HyperLink()
            HyperLinkOperationList = link
            link.TemplateControl = Me
            link.ApplyStyleSheetSkin(Me)
            link.ID = "HyperLinkOperationList"
            link.EnableViewState = False
            link.Text = "菜单操作项管理"
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlHiddenFieldModuleId() As HiddenField
            ' The module id travels inside the "navigator" area rather than in the form. Its value
            ' is posted back with the page, so it survives round trips without view state.
            Dim field As New HiddenField()
            HiddenFieldModuleId = field
            field.TemplateControl = Me
            field.ID = "HiddenFieldModuleId"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Builds the breadcrumb in order: home text, the operation list link, the edit title,
            ' then the hidden module id.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt; "))
            Dim operationListLink As HyperLink = __BuildControlHyperLinkOperationList()
            parser.AddParsedSubObject(operationListLink)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "         &gt; 修改菜单操作项"))
            Dim moduleIdField As HiddenField = __BuildControlHiddenFieldModuleId()
            parser.AddParsedSubObject(moduleIdField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtOperationName() As Tordevik.Control.TextBox
            ' The text box is fixed at 250 pixels wide. Its ID is the string ValidatorContainer1
            ' uses to find it, so renaming it breaks validation.
            Dim textBox As New Tordevik.Control.TextBox()
            txtOperationName = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtOperationName"
            textBox.Width = New Unit(250.0, UnitType.Pixel)
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtOperationNameTip() As HtmlGenericControl
            ' Renders as a span next to the name box. It is kept in txtOperationNameTip so other
            ' code can reach it.
            Dim tip As New HtmlGenericControl("span")
            txtOperationNameTip = tip
            tip.TemplateControl = Me
            tip.ID = "txtOperationNameTip"
            Return tip
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
            ' The validator has no ID and no field, so it can only be reached through the
            ' Validators collection of ValidatorContainer1.
            Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
            validator.ErrorMessage = "请输入正确的操作类型名称"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControl__control3()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Tordevik.Control.Validator.ValidatorContainer()
            ValidatorContainer1 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer1"
            container.ContainerId = "sumMenu"
            container.Description = " 菜单操作类型名称"
            container.ControlToValidate = "txtOperationName"
            __BuildControl__control2(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblOperationCode() As Literal
            ' A Literal renders only its text with no wrapping element, so the operation code
            ' shows as plain, non-editable text.
            Dim literal As New Literal()
            lblOperationCode = literal
            literal.TemplateControl = Me
            literal.ID = "lblOperationCode"
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtDescription() As TextBox
            ' A standard ASP.NET TextBox in MultiLine mode renders as a textarea, 100 pixels high
            ' and 90 percent of its container's width.
            Dim textBox As New TextBox()
            txtDescription = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtDescription"
            textBox.Height = New Unit(100.0, UnitType.Pixel)
            textBox.Width = New Unit(90.0, UnitType.Percentage)
            textBox.TextMode = TextBoxMode.MultiLine
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnOk() As Tordevik.Control.Button
            Dim button As New Tordevik.Control.Button()
            btnOk = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnOk"
            button.Text = "提 交"
            button.EnableClientValidate = True
            RemoveHandler button.Click, AddressOf MyBase.btnOk_Click
            AddHandler button.Click, AddressOf MyBase.btnOk_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnReturn() As Tordevik.Control.Button
            Dim button As New Tordevik.Control.Button()
            btnReturn = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnReturn"
            button.Text = "返 回"
            RemoveHandler button.Click, AddressOf MyBase.btnreturn_Click
            AddHandler button.Click, AddressOf MyBase.btnreturn_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlsumMenu() As Tordevik.Control.Validator.ValidatorSummary
            ' Its ID "sumMenu" is the target named by ValidatorContainer1.ContainerId.
            Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
            sumMenu = summary
            summary.TemplateControl = Me
            summary.ApplyStyleSheetSkin(Me)
            summary.ID = "sumMenu"
            Return summary
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlHiddenFieldModuleGuid() As HiddenField
            Dim field As New HiddenField()
            HiddenFieldModuleGuid = field
            field.TemplateControl = Me
            field.ID = "HiddenFieldModuleGuid"
            Return field
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Takes a block of markup from the string resource at a fixed offset and length. It
            ' must leave a table cell open, because the literal after the validator container
            ' closes it with </td></tr>.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(358997, 295, False))
            Dim operationNameBox As Tordevik.Control.TextBox = __BuildControltxtOperationName()
            parser.AddParsedSubObject(operationNameBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim operationNameTip As HtmlGenericControl = __BuildControltxtOperationNameTip()
            parser.AddParsedSubObject(operationNameTip)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim validatorContainer As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
            parser.AddParsedSubObject(validatorContainer)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "         " & vbCrLf & "            <tr>" & vbCrLf & "                <td>" & vbCrLf & "                    操作码" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim operationCodeLiteral As Literal = __BuildControllblOperationCode()
            parser.AddParsedSubObject(operationCodeLiteral)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>" & vbCrLf & "                    备注" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim descriptionBox As TextBox = __BuildControltxtDescription()
            parser.AddParsedSubObject(descriptionBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                   " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
            Dim okButton As Tordevik.Control.Button = __BuildControlbtnOk()
            parser.AddParsedSubObject(okButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim returnButton As Tordevik.Control.Button = __BuildControlbtnReturn()
            parser.AddParsedSubObject(returnButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        "))
            Dim menuSummary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumMenu()
            parser.AddParsedSubObject(menuSummary)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    "))
            Dim moduleGuidField As HiddenField = __BuildControlHiddenFieldModuleGuid()
            parser.AddParsedSubObject(moduleGuidField)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_menu_updatemoduleoperation_aspx)
            __ctrl.MasterPageFile = "../form.master"
            __ctrl.Title = "无标题页"
            ' Runs before any control is created, so a culture it sets already applies while the
            ' tree is built.
            Me.InitializeCulture()
            MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            ' Only whitespace may sit outside Content regions when a master page is used.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The resource pointer is set before the tree is built, because the content template
            ' reads its first markup block through it. The cached dependencies are added
            ' afterwards.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1701592857
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
