Imports Tordevik.Web
Namespace Global.ASP
    ''' <summary>
    ''' Page for choosing a user's front-end and back-end groups. The markup controls are bound to
    ''' fields and handlers inherited from Tordevik.Web.Manage.Users.setuserinroles.
    ''' IRequiresSessionState gives the page read-write session state.
    ''' </summary>
    Public Class admin_users_setuserinroles_aspx
        Inherits Tordevik.Web.Manage.Users.setuserinroles
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Read once per type and shared by every instance. CreateResourceBasedLiteralControl
        ''' slices its large literal markup blocks from this resource.
        ''' </summary>
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Users/setuserinroles.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' New String(3) gives four slots, indices 0 to 3, which matches the four paths
                ' assigned below.
                Dim dependencies As String() = New String(3) {}
                dependencies(0) = "~/admin/Users/setuserinroles.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                ' The page, both master files and the footer user control are listed. A change to
                ' any one of them is therefore picked up for this page.
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Breadcrumb text for the "navigator" placeholder. The link is relative, so it points
            ' to list.aspx in the same ~/admin/Users/ folder.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf &
                "        首页 &gt;<a href=""list.aspx"">用户管理</a> &gt; 设置用户组" & vbCrLf &
                "    </div>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblUser() As System.Web.UI.WebControls.Literal
            Dim ctrl As System.Web.UI.WebControls.Literal = New System.Web.UI.WebControls.Literal()
            ' Assigned to the inherited field first, so the base class code and this tree share
            ' one control.
            lblUser = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "lblUser"
            ' The control starts with "Label". Any real user text has to be written to lblUser by
            ' the inherited code.
            ctrl.Text = "Label"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkListFront() As System.Web.UI.WebControls.CheckBoxList
            Dim ctrl As System.Web.UI.WebControls.CheckBoxList = New System.Web.UI.WebControls.CheckBoxList()
            chkListFront = ctrl
            ctrl.TemplateControl = Me
            ' The list and the buttons take the page theme's skin. The literal above does not call
            ' ApplyStyleSheetSkin.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkListFront"
            ' Items flow left to right, three per row, in spans rather than a table. For example,
            ' seven groups render as rows of 3, 3 and 1.
            ctrl.RepeatColumns = 3
            ctrl.RepeatDirection = System.Web.UI.WebControls.RepeatDirection.Horizontal
            ctrl.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkListBack() As System.Web.UI.WebControls.CheckBoxList
            Dim ctrl As System.Web.UI.WebControls.CheckBoxList = New System.Web.UI.WebControls.CheckBoxList()
            ' Built the same way as chkListFront, so the two lists lay out alike and differ only
            ' in ID and field.
            chkListBack = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "chkListBack"
            ctrl.RepeatColumns = 3
            ctrl.RepeatDirection = System.Web.UI.WebControls.RepeatDirection.Horizontal
            ctrl.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnOk() As Tordevik.Control.Button
            Dim ctrl As Tordevik.Control.Button = New Tordevik.Control.Button()
            btnOk = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnOk"
            ctrl.Text = "设 置"
            ' Removing before adding keeps at most one subscription of btnOk_Click on the control,
            ' so one click runs the handler once.
            RemoveHandler ctrl.Click, AddressOf MyBase.btnOk_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnOk_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnBack() As Tordevik.Control.Button
            Dim ctrl As Tordevik.Control.Button = New Tordevik.Control.Button()
            btnBack = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btnBack"
            ctrl.Text = "返 回"
            ' Same single-subscription pattern for the back button's inherited handler.
            RemoveHandler ctrl.Click, AddressOf MyBase.btnBack_Click
            AddHandler ctrl.Click, AddressOf MyBase.btnBack_Click
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlsummary1() As Tordevik.Control.Validator.ValidatorSummary
            Dim ctrl As Tordevik.Control.Validator.ValidatorSummary = New Tordevik.Control.Validator.ValidatorSummary()
            ' The summary lands outside the form table. It is added only after the closing div
            ' text.
            summary1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "summary1"
            Return ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent4(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Opening markup sliced from the string resource at the given offset and length. It
            ' only works after SetStringResourcePointer has run.
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(569316, 308, False))
            ' The user literal follows that markup directly, so the block must end inside the cell
            ' that holds it.
            Dim userLiteral As System.Web.UI.WebControls.Literal = __BuildControllblUser()
            parser.AddParsedSubObject(userLiteral)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf &
                "            </tr>" & vbCrLf &
                "            <tr>" & vbCrLf &
                "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                "                    前台用户组：" & vbCrLf &
                "                </td>" & vbCrLf &
                "                <td>" & vbCrLf &
                "                    "))
            ' Each list sits between literal blocks that close the previous row and open a label
            ' cell and a value cell, keeping the two-column table intact.
            Dim frontList As System.Web.UI.WebControls.CheckBoxList = __BuildControlchkListFront()
            parser.AddParsedSubObject(frontList)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                     " & vbCrLf &
                "                </td>" & vbCrLf &
                "            </tr>" & vbCrLf &
                "            <tr>" & vbCrLf &
                "                <td class=""textright"" style=""width: 100px"">" & vbCrLf &
                "                    后台用户组：" & vbCrLf &
                "                </td>" & vbCrLf &
                "                <td>" & vbCrLf &
                "                    "))
            Dim backList As System.Web.UI.WebControls.CheckBoxList = __BuildControlchkListBack()
            parser.AddParsedSubObject(backList)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                   " & vbCrLf &
                "                </td>" & vbCrLf &
                "            </tr>" & vbCrLf &
                "            <tr>" & vbCrLf &
                "                <td align=""center"" colspan=""2"" class=""submitWrap"">" & vbCrLf &
                "                    "))
            ' The buttons share one cell that spans both columns, separated by a non-breaking
            ' space.
            Dim okButton As Tordevik.Control.Button = __BuildControlbtnOk()
            parser.AddParsedSubObject(okButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    &nbsp;" & vbCrLf &
                "                    "))
            Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
            parser.AddParsedSubObject(backButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf &
                "            </tr>" & vbCrLf &
                "        </table>" & vbCrLf &
                "    </div>" & vbCrLf &
                "    "))
            Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsummary1()
            parser.AddParsedSubObject(summary)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_users_setuserinroles_aspx)
            ' The relative path resolves from ~/admin/Users/ to ~/admin/form.master, one of the
            ' listed dependencies.
            __ctrl.MasterPageFile = "../form.master"
            __ctrl.Title = "无标题页"
            ' Culture is set after the master page and title, but before any template is
            ' registered.
            Me.InitializeCulture()
            ' The names "navigator" and "content" must match the placeholder IDs in the master
            ' page, or the templates have nowhere to go.
            MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
            MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent4)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' Only line breaks sit outside the templates, so the master page supplies all other
            ' visible markup.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Must come before the tree is built, because the content template reads literals from
            ' this resource.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' A fixed constant specific to this page type here.
            Return 164073455
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' All request handling, including the button events, runs in the inherited page.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
