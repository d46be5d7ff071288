' Builds the admin page that assigns user groups to a batch of users, on top of the setrolesbatch
' base class, which owns the control fields and the click handlers. As on the edit page, the
' constructor caches the string resource and file dependencies once per type. FrameworkInitialize
' sets the form.master master page and registers the "navigator" and "content" templates. The
' content template creates an empty literal for the user list and two inline check box lists for
' front-end and back-end groups; this class sets no items or text on them. The set and back
' buttons are wired to base handlers, and a validation summary closes the form.
Imports Tordevik.Web
Namespace Global.ASP
    Public Class admin_users_setrolesbatch_aspx
        Inherits Tordevik.Web.Manage.Users.setrolesbatch
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Shared across instances, so only the first constructed page runs the one-time setup
        ''' below.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/admin/Users/setrolesbatch.aspx"
            ' This guard reads the resource and wraps the dependencies once per type, not on every
            ' request.
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' Four entries, indexes 0 to 3: this page, both master files and the footer
                ' control.
                Dim dependencies(3) As String
                dependencies(0) = "~/admin/Users/setrolesbatch.aspx"
                dependencies(1) = "~/admin/form.master"
                dependencies(2) = "~/admin/main.Master"
                dependencies(3) = "~/admin/UserControls/foot.ascx"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        ''' <summary>
        ''' Typed view of the request's profile; the cast assumes Context.Profile is a
        ''' DefaultProfile.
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

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent6(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""Div1"">" & vbCrLf & "        首页 &gt;<a href=""list.aspx"">用户管理</a> &gt; 批量设置用户组" & vbCrLf & "    </div>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblUserList() As System.Web.UI.WebControls.Literal
            Dim literal As New System.Web.UI.WebControls.Literal()
            lblUserList = literal
            literal.TemplateControl = Me
            literal.ID = "lblUserList"
            literal.Text = ""
            Return literal
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkListFront() As System.Web.UI.WebControls.CheckBoxList
            Dim list As New System.Web.UI.WebControls.CheckBoxList()
            chkListFront = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "chkListFront"
            list.RepeatDirection = System.Web.UI.WebControls.RepeatDirection.Horizontal
            list.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
            list.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Percentage)
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkListBack() As System.Web.UI.WebControls.CheckBoxList
            Dim list As New System.Web.UI.WebControls.CheckBoxList()
            chkListBack = list
            list.TemplateControl = Me
            list.ApplyStyleSheetSkin(Me)
            list.ID = "chkListBack"
            list.RepeatDirection = System.Web.UI.WebControls.RepeatDirection.Horizontal
            list.RepeatLayout = System.Web.UI.WebControls.RepeatLayout.Flow
            list.Width = New System.Web.UI.WebControls.Unit(100.0R, System.Web.UI.WebControls.UnitType.Percentage)
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnOk() As Tordevik.Control.Button
            Dim btn As New Tordevik.Control.Button()
            btnOk = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnOk"
            btn.Text = "设 置"
            ' Remove-then-add keeps exactly one subscription to btnOk_Click.
            RemoveHandler btn.Click, AddressOf MyBase.btnOk_Click
            AddHandler btn.Click, AddressOf MyBase.btnOk_Click
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnBack() As Tordevik.Control.Button
            Dim btn As New Tordevik.Control.Button()
            btnBack = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnBack"
            btn.Text = "返 回"
            ' Same single-subscription pattern for the base btnBack_Click.
            RemoveHandler btn.Click, AddressOf MyBase.btnBack_Click
            AddHandler btn.Click, AddressOf MyBase.btnBack_Click
            Return btn
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlsummary1() As Tordevik.Control.Validator.ValidatorSummary
            Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
            summary1 = summary
            summary.TemplateControl = Me
            summary.ApplyStyleSheetSkin(Me)
            summary.ID = "summary1"
            Return summary
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent7(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            ' The opening markup of the form table comes from the string resource attached in
            ' FrameworkInitialize.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(535670, 308, False))
            Dim userList As System.Web.UI.WebControls.Literal = Me.__BuildControllblUserList()
            parser.AddParsedSubObject(userList)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    前台用户组：" & vbCrLf & "                </td>" & vbCrLf & "                <td >" & vbCrLf & "                    "))
            Dim frontList As System.Web.UI.WebControls.CheckBoxList = Me.__BuildControlchkListFront()
            parser.AddParsedSubObject(frontList)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    后台用户组：" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
            Dim backList As System.Web.UI.WebControls.CheckBoxList = Me.__BuildControlchkListBack()
            parser.AddParsedSubObject(backList)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    " & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td align=""center"" colspan=""2"">" & vbCrLf & "                    "))
            Dim okButton As Tordevik.Control.Button = Me.__BuildControlbtnOk()
            parser.AddParsedSubObject(okButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                    &nbsp;" & vbCrLf & "                    "))
            Dim backButton As Tordevik.Control.Button = Me.__BuildControlbtnBack()
            parser.AddParsedSubObject(backButton)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf & "    "))
            Dim summary As Tordevik.Control.Validator.ValidatorSummary = Me.__BuildControlsummary1()
            parser.AddParsedSubObject(summary)
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_users_setrolesbatch_aspx)
            __ctrl.MasterPageFile = "../form.master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            Me.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent6)))
            Me.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent7)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1722881218
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal requestContext As System.Web.HttpContext)
            MyBase.ProcessRequest(requestContext)
        End Sub
    End Class
End Namespace
