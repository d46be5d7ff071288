' Builds a dialog page for entering a new folder name, with a name box, a hidden path field, a tip
' span, a validator container, submit and cancel buttons and a validator summary.
' FrameworkInitialize sets the string resource pointer and then calls __BuildControlTree.
' __BuildControlTree points the page at ../form.master and registers __BuildControlContent1 as the
' template for the "content" placeholder. That template adds the controls in a fixed order and
' hands rendering to __RenderContent1, which weaves literal markup and script around the controls
' by their child index. The shared fields are filled by the first constructed instance and reused
' by every later one.
Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace Global.ASP
    Public Class admin_dialog_createforder_aspx
        Inherits Tordevik.Web.Manage.Dialog.createforder
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Set by the first constructor run so that later instances skip the resource read and the
        ''' dependency wrapping.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' The page's string resource, read once and handed to SetStringResourcePointer on every
        ''' FrameworkInitialize; the markup spans written by offset and length come from it.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the four files listed in the constructor (this dialog, both master pages
        ''' and the footer control), attached to each instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Dialog/createforder.aspx"
            ' Only the first construction fills the shared fields; the dependency array declared
            ' with upper bound 3 holds exactly four paths.
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/Dialog/createforder.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                ' CType throws if the context profile is not a DefaultProfile.
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtForderName() As Tordevik.Control.TextBox
            Dim nameBox As New Tordevik.Control.TextBox()
            ' Stored in the inherited field before it is configured, so code-behind and
            ' __RenderContent1 can read txtForderName and its ClientID.
            txtForderName = nameBox
            nameBox.TemplateControl = Me
            nameBox.ApplyStyleSheetSkin(Me)
            ' The ID must stay "txtForderName" because ValidatorContainer1 names it in
            ' ControlToValidate.
            nameBox.ID = "txtForderName"
            nameBox.Width = New Unit(150.0R, UnitType.Pixel)
            Return nameBox
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhiddenPath() As HiddenField
            Dim pathField As New HiddenField()
            hiddenPath = pathField
            pathField.TemplateControl = Me
            pathField.ID = "hiddenPath"
            Return pathField
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtForderNameTip() As HtmlGenericControl
            Dim tip As New HtmlGenericControl("span")
            txtForderNameTip = tip
            tip.TemplateControl = Me
            tip.ID = "txtForderNameTip"
            Dim parser As IParserAccessor = tip
            ' The span's only initial content is a whitespace literal.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Return tip
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As Tordevik.Control.Validator.InputStringClientValidator
            Dim validator As New Tordevik.Control.Validator.InputStringClientValidator()
            ' The bounds 0 and 500 are passed as set; the message means "please enter a correct
            ' folder name".
            validator.LowerBound = 0
            validator.UpperBound = 500
            validator.ErrorMessage = "请输入正确的文件夹名称"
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
            container.Width = New Unit(150.0R, UnitType.Pixel)
            ' ContainerId matches the summary's ID "sumMenu" and ControlToValidate matches the
            ' name box's ID, so renaming either control means changing these strings too; the
            ' description says the folder name may be Chinese or English, or digits.
            container.ContainerId = "sumMenu"
            container.Description = " 文件夹名称可以为中文或者英文、数字"
            container.ControlToValidate = "txtForderName"
            ' Puts the single string validator into the container's own Validators collection.
            __BuildControl__control2(container.Validators)
            Return container
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlokButton() As Tordevik.Control.Button
            Dim button As New Tordevik.Control.Button()
            okButton = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "okButton"
            button.Text = "提 交"
            ' The text reads "submit"; a click runs the client function createForder that
            ' __RenderContent1 writes into the page.
            button.OnClientClick = "createForder()"
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlcancelButton() As Tordevik.Control.Button
            Dim button As New Tordevik.Control.Button()
            cancelButton = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "cancelButton"
            button.Text = "取 消"
            ' The text reads "cancel"; a click runs the client function cancel().
            button.OnClientClick = "cancel();"
            Return button
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlsumMenu() As Tordevik.Control.Validator.ValidatorSummary
            Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
            sumMenu = summary
            summary.TemplateControl = Me
            summary.ApplyStyleSheetSkin(Me)
            summary.ID = "sumMenu"
            Return summary
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            ' Children are added in the order __RenderContent1 relies on: 0 name box, 1 hidden
            ' path, 2 tip, 3 validator container, 4 submit, 5 cancel, 6 summary. Inserting or
            ' moving one shifts every later index and draws the wrong control in each slot.
            Dim nameBox As Tordevik.Control.TextBox = __BuildControltxtForderName()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(nameBox)
            Dim pathField As HiddenField = __BuildControlhiddenPath()
            parser.AddParsedSubObject(pathField)
            Dim tip As HtmlGenericControl = __BuildControltxtForderNameTip()
            parser.AddParsedSubObject(tip)
            Dim container As Tordevik.Control.Validator.ValidatorContainer = __BuildControlValidatorContainer1()
            parser.AddParsedSubObject(container)
            Dim submitButton As Tordevik.Control.Button = __BuildControlokButton()
            parser.AddParsedSubObject(submitButton)
            Dim cancelBtn As Tordevik.Control.Button = __BuildControlcancelButton()
            parser.AddParsedSubObject(cancelBtn)
            Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumMenu()
            parser.AddParsedSubObject(summary)
            ' From here on the container is drawn only by __RenderContent1, so a child appears
            ' only if that method renders its index.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent1))
        End Sub

        Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            ' Opens a script whose createForder reads the name box's value; the element id is
            ' written from ClientID at render time because it can differ from the server ID under
            ' the master page's naming containers.
            __w.Write(vbCrLf & "<script type=""text/javascript"">" & vbCrLf & "function createForder()" & vbCrLf & "{" & vbCrLf & "    var forderName = $get(""")
            __w.Write(txtForderName.ClientID)
            __w.Write(""").value;" & vbCrLf & "    var path = $get(""")
            __w.Write(hiddenPath.ClientID)
            ' Writes a span of markup from the string resource, located by offset and length,
            ' before the first child is drawn.
            MyBase.WriteUTF8ResourceString(__w, 487111, 543, False)
            ' Children 0 to 3 (name box, hidden path, tip, validator container) are drawn in turn
            ' inside the table cell that is closed afterwards.
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & "                    " & vbCrLf & "                    ")
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(2).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(3).RenderControl(__w)
            __w.Write(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            ")
            ' Children 4 and 5, the submit and cancel buttons, go inside the submitWrap div, and
            ' child 6, the summary, follows after that div closes.
            parameterContainer.Controls(4).RenderControl(__w)
            __w.Write(vbCrLf & "            ")
            parameterContainer.Controls(5).RenderControl(__w)
            __w.Write(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "        ")
            parameterContainer.Controls(6).RenderControl(__w)
            __w.Write(vbCrLf)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_dialog_createforder_aspx)
            ' Relative to this page's folder, so it resolves to ~/admin/form.master, one of the
            ' constructor's dependencies; the title means "untitled page".
            __ctrl.MasterPageFile = "../form.master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            ' "content" must match a content placeholder ID in the master page, which instantiates
            ' the template and so runs __BuildControlContent1.
            MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The resource pointer is set before the tree is built so that later resource-based
            ' writes can find their offsets.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            ' Attaches the shared wrapped dependency list built in the constructor to this
            ' instance.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed value for this page type.
            Return -1675182172
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
