' Builds the admin form for adding a point-card type. The constructor records the page's virtual
' path and, on the first construction only, caches the page's string resource and the files it
' depends on: the page itself, two master pages and a footer control. FrameworkInitialize then
' points the page at that cached resource, builds the control tree and attaches the dependencies.
' The tree sets the master page and supplies two content templates: a breadcrumb, and a form with
' name and description boxes, a validator container, a summary, and save and back buttons wired to
' handlers in the inherited addcardtype class.
Imports Tordevik.Web
Imports System.Web
Imports System.Web.Profile
Imports System.Web.SessionState
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
    Public Class admin_pointcard_addcardtype_aspx
        Inherits Tordevik.Web.Manage.PointCard.addcardtype
        Implements IRequiresSessionState, IHttpHandler

        ''' <summary>
        ''' Shared by every instance of the page. __initialized gates the one-time setup, and the
        ''' other two fields hold its cached results for all later requests.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/admin/PointCard/addcardtype.aspx"
            ' Only the first construction reads the resource and builds the dependency list; later
            ' instances reuse the shared values.
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' New String(3) allocates four slots, indices 0 through 3, one per dependency
                ' below.
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/admin/PointCard/addcardtype.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                ' The wrapped form is what AddWrappedFileDependencies in FrameworkInitialize
                ' takes, so the list is converted once here rather than on every request.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' CType throws InvalidCastException if the context's profile is not a DefaultProfile.
        ''' </summary>
        Protected ReadOnly Property Profile As DefaultProfile
            Get
                Return CType(Me.Context.Profile, DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <DebuggerNonUserCode>
        Private Sub __BuildControlContent1(__ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;<a href=""cardlist.aspx"">点卡管理</a> &gt; <a href=""cardtypelist.aspx"">点卡类型管理</a> &gt; 新增点卡类型" & vbCrLf))
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControltxtName() As Tordevik.Control.TextBox
            Dim textBox As New Tordevik.Control.TextBox()
            Me.txtName = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtName"
            textBox.MaxLength = 50
            Return textBox
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtNameTip() As HtmlGenericControl
            Dim span As New HtmlGenericControl("span")
            Me.txtNameTip = span
            span.TemplateControl = Me
            span.ID = "txtNameTip"
            Dim parser As IParserAccessor = span
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Return span
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlInputStringValidator() As Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
            validator.ErrorMessage = "类型名称不能为空，中英文字符均可。"
            Return validator
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControlValidators(__ctrl As Tordevik.Control.Validator.ClientValidatorCollection)
            Dim validator As Tordevik.Control.Validator.InputStringClientValidator = __BuildControlInputStringValidator()
            __ctrl.Add(validator)
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControlValidatorContainer1() As Tordevik.Control.Validator.ValidatorContainer
            Dim container As New Tordevik.Control.Validator.ValidatorContainer()
            Me.ValidatorContainer1 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.Nullable = False
            container.ID = "ValidatorContainer1"
            container.Description = "请填写类型名称。"
            container.ControlToValidate = "txtName"
            container.ContainerId = "sumSiteSetting"
            __BuildControlValidators(container.Validators)
            Return container
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControltxtTips() As Tordevik.Control.TextBox
            Dim textBox As New Tordevik.Control.TextBox()
            Me.txtTips = textBox
            textBox.TemplateControl = Me
            textBox.ApplyStyleSheetSkin(Me)
            textBox.ID = "txtTips"
            Return textBox
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlDiv1() As HtmlGenericControl
            Dim span As New HtmlGenericControl("span")
            Me.Div1 = span
            span.TemplateControl = Me
            span.ID = "Div1"
            CType(span, IAttributeAccessor).SetAttribute("class", "msgNormal")
            Dim parser As IParserAccessor = span
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    请填写类型说明。" & vbCrLf & "                    "))
            Return span
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlbtnSave() As Tordevik.Control.Button
            Dim button As New Tordevik.Control.Button()
            Me.btnSave = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnSave"
            ' Client-side validation runs before the save postback, so the name rules are checked
            ' in the browser first.
            button.EnableClientValidate = True
            button.Text = "提 交"
            ' Removing before adding leaves exactly one subscription to the inherited handler on
            ' this button.
            RemoveHandler button.Click, AddressOf MyBase.btnSave_Click
            AddHandler button.Click, AddressOf MyBase.btnSave_Click
            Return button
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlbtnBack() As Tordevik.Control.Button
            Dim button As New Tordevik.Control.Button()
            Me.btnBack = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnBack"
            ' Client validation is off here, so going back works even when the name box is empty
            ' or invalid.
            button.EnableClientValidate = False
            button.Text = "返 回"
            RemoveHandler button.Click, AddressOf MyBase.btnBack_Click
            AddHandler button.Click, AddressOf MyBase.btnBack_Click
            Return button
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlsumSiteSetting() As Tordevik.Control.Validator.ValidatorSummary
            Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
            Me.sumSiteSetting = summary
            summary.TemplateControl = Me
            summary.ApplyStyleSheetSkin(Me)
            summary.ID = "sumSiteSetting"
            Return summary
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControlContent2(__ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' This first block of markup is read from the page's string resource.
            ' FrameworkInitialize must therefore set the resource pointer before the tree is
            ' built.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(575523, 285, False))
            Dim nameBox As Tordevik.Control.TextBox = __BuildControltxtName()
            parser.AddParsedSubObject(nameBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim nameTip As HtmlGenericControl = __BuildControltxtNameTip()
            parser.AddParsedSubObject(nameTip)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim validatorContainer As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
            parser.AddParsedSubObject(validatorContainer)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "                        <tr>" & vbCrLf & "                <td width=""20%"" class=""textright"">" & vbCrLf & "                   说明：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim tipsBox As Tordevik.Control.TextBox = __BuildControltxtTips()
            parser.AddParsedSubObject(tipsBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim tipsSpan As HtmlGenericControl = __BuildControlDiv1()
            parser.AddParsedSubObject(tipsSpan)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
            Dim saveButton As Tordevik.Control.Button = __BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
            parser.AddParsedSubObject(backButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>   "))
            ' The summary is added after both buttons, and the validator container reports into it
            ' through the ID "sumSiteSetting".
            Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumSiteSetting()
            parser.AddParsedSubObject(summary)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode>
        Private Sub __BuildControlTree(__ctrl As admin_pointcard_addcardtype_aspx)
            __ctrl.MasterPageFile = "../form.master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            Me.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Me.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            ' Only whitespace literals are added directly to the page, because its visible content
            ' comes from the two templates.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <DebuggerNonUserCode>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed value, so every instance of this page reports the same hash.
            Return 1051703151
        End Function

        <DebuggerNonUserCode>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
