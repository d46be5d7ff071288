' Builds the server-side control tree for a form that moves a column from a source drop-down to a
' target drop-down, with OK and back buttons whose clicks go to handlers in the base class
' columnmove. Shared fields hold a string resource and a file-dependency list; the first
' constructed instance fills them, and FrameworkInitialize hands them to each instance.
' FrameworkInitialize calls __BuildControlTree, which sets the master page and registers two
' content templates, one for "navigator" and one for "content". The "content" template adds the
' controls in render order and stores each one in the base class field of the same name. A
' validator container requires a choice in the source list before the OK button submits.
Imports Tordevik.Web
Imports System.Web
Imports System.Web.Profile
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Tordevik.Control.Validator
Imports Tordevik.Web.Manage.Column

Namespace Global.ASP
    ''' <summary>
    ''' Inherits columnmove, which supplies btnOk_Click, btnBack_Click and the control fields this
    ''' class assigns. IRequiresSessionState gives each request read/write session access.
    ''' </summary>
    Public Class admin_column_columnmove_aspx
        Inherits columnmove
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared by every instance and set only after both shared fields are stored, so later
        ''' constructions skip reading them again.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Read once and passed to SetStringResourcePointer, so CreateResourceBasedLiteralControl
        ''' can take literal markup from it.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped list of the page, the two masters and the footer user control, registered on
        ''' every instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every construction, outside the shared check, because the virtual path
            ' belongs to each instance.
            MyBase.AppRelativeVirtualPath = "~/admin/Column/columnmove.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' New String(3) makes four slots, indexes 0 to 3, one for each path below.
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/admin/Column/columnmove.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile As DefaultProfile
            Get
                ' CType throws InvalidCastException if the configured profile object is not a
                ' DefaultProfile.
                Return CType(Me.Context.Profile, DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As IParserAccessor = __ctrl
            ' Breadcrumb markup with a link back to columnlist.aspx, placed into the "navigator"
            ' placeholder.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;<a href=""columnlist.aspx"">栏目管理</a> &gt; 移动栏目" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldplColumnSource() As DropDownList
            Dim list As DropDownList = New DropDownList()
            ' Assigned to the base class field before the ID is set, so columnmove code can read
            ' the list once the tree exists.
            dplColumnSource = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "dplColumnSource"
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldplColumnSourceTip() As HtmlGenericControl
            Dim tip As HtmlGenericControl = New HtmlGenericControl("span")
            dplColumnSourceTip = tip
            tip.TemplateControl = Me
            tip.ID = "dplColumnSourceTip"
            Return tip
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As InputStringClientValidator
            Dim validator As InputStringClientValidator = New InputStringClientValidator()
            ' This validator sets no target of its own. It checks whatever its ValidatorContainer
            ' targets.
            validator.ErrorMessage = "请选择栏目"
            Return validator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ClientValidatorCollection)
            Dim validator As InputStringClientValidator = __BuildControl__control3()
            __ctrl.Add(validator)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlValidatorContainer1() As ValidatorContainer
            Dim container As ValidatorContainer = New ValidatorContainer()
            ValidatorContainer1 = container
            container.TemplateControl = Me
            container.ApplyStyleSheetSkin(Me)
            container.ID = "ValidatorContainer1"
            ' ControlToValidate matches the list by ID string, so renaming "dplColumnSource" means
            ' changing it here as well. ContainerId names the summary control built last in
            ' __BuildControlContent2.
            container.Nullable = False
            container.ContainerId = "summary1"
            container.ControlToValidate = "dplColumnSource"
            ' Fills the container's Validators collection, which holds the single string validator
            ' from __BuildControl__control3.
            __BuildControl__control2(container.Validators)
            Return container
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldplColumnPurpose() As DropDownList
            Dim list As DropDownList = New DropDownList()
            dplColumnPurpose = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "dplColumnPurpose"
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnOk() As Tordevik.Control.Button
            Dim button As Tordevik.Control.Button = New Tordevik.Control.Button()
            btnOk = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnOk"
            ' Only the OK button enables client validation. btnBack does not set it.
            button.EnableClientValidate = True
            button.Text = "提 交"
            ' On a freshly created button, RemoveHandler finds nothing to remove, and the pair
            ' leaves exactly one subscription to btnOk_Click.
            RemoveHandler button.Click, AddressOf MyBase.btnOk_Click
            AddHandler button.Click, AddressOf MyBase.btnOk_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnBack() As Tordevik.Control.Button
            Dim button As Tordevik.Control.Button = New Tordevik.Control.Button()
            btnBack = button
            button.TemplateControl = Me
            button.ApplyStyleSheetSkin(Me)
            button.ID = "btnBack"
            button.Text = "返 回"
            ' The same remove-then-add pair leaves a single btnBack_Click subscription.
            RemoveHandler button.Click, AddressOf MyBase.btnBack_Click
            AddHandler button.Click, AddressOf MyBase.btnBack_Click
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlsummary1() As ValidatorSummary
            Dim summary As ValidatorSummary = New ValidatorSummary()
            summary1 = summary
            summary.TemplateControl = Me
            summary.ApplyStyleSheetSkin(Me)
            summary.ID = "summary1"
            Return summary
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As IParserAccessor = __ctrl
            ' The two numbers are an offset and a length into the shared string resource set in
            ' FrameworkInitialize.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(223022, 303, False))
            ' The order of the AddParsedSubObject calls is the render order: source list, tip
            ' span, validator container, table markup, target list, OK, back, then the summary.
            Dim sourceList As DropDownList = __BuildControldplColumnSource()
            parser.AddParsedSubObject(sourceList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim sourceTip As HtmlGenericControl = __BuildControldplColumnSourceTip()
            parser.AddParsedSubObject(sourceTip)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim container As ValidatorContainer = __BuildControlValidatorContainer1()
            parser.AddParsedSubObject(container)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    目的位置" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim purposeList As DropDownList = __BuildControldplColumnPurpose()
            parser.AddParsedSubObject(purposeList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                   " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
            Dim okButton As Tordevik.Control.Button = __BuildControlbtnOk()
            parser.AddParsedSubObject(okButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            &nbsp;" & vbCrLf & "            "))
            Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
            parser.AddParsedSubObject(backButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
            Dim summary As ValidatorSummary = __BuildControlsummary1()
            parser.AddParsedSubObject(summary)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_column_columnmove_aspx)
            ' The path is relative to this page. AddContentTemplate names must match
            ' ContentPlaceHolder IDs in that master.
            __ctrl.MasterPageFile = "../form.master"
            __ctrl.Title = "无标题页"
            ' Called before the templates are registered, so culture settings are in place before
            ' any control is created.
            Me.InitializeCulture()
            MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(AddressOf __BuildControlContent1))
            MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(AddressOf __BuildControlContent2))
            Dim parser As IParserAccessor = __ctrl
            ' Two newline literals sit at page level, outside both content regions.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' The resource pointer is set before __BuildControlTree because the "content" template
            ' builds its first literal from that resource.
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            ' Adds the shared dependency list to this instance after the tree is built.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a fixed constant, so every instance of this page type gives the same value.
            Return 603255087
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            ' Delegates to the base page pipeline, which runs FrameworkInitialize and raises the
            ' button click events.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
