' Builds the admin profile page that shows a user's name, email and approval state. The
' constructor loads a string resource and a file-dependency list once into shared fields.
' FrameworkInitialize then points the page at that resource and builds the control tree. The tree
' sets the master page and registers two content templates. The second template creates three
' labels and a back button, stores each in the base class's fields, and wires the button's click
' to the base handler. The resource pointer must be set before the tree is built, because the
' templates cut their literal markup out of that resource.
Imports Tordevik.Web
Imports Tordevik.Web.Manage.profile
Imports Tordevik.Web.UI
Imports Tordevik.Web.Manage
Namespace Global.ASP
Public Class admin_profile_viewbaseinfo_aspx
    Inherits viewbaseinfo
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by every instance of the page, so the resource and dependency list are loaded only
    ''' once. It is set only after both shared fields below are filled.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        ' Matches the first entry of the dependency list, so the page and its dependency set name
        ' the same file.
        Me.AppRelativeVirtualPath = "~/admin/profile/viewbaseinfo.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            ' An upper bound of 3 gives four slots: the page, both master pages it nests in, and
            ' the footer user control. A change to any of these files is tied to this page through
            ' the wrapped dependencies.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/profile/viewbaseinfo.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' Wrapped once and kept in a shared field; FrameworkInitialize attaches this same
            ' object to each new instance.
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            ' Casts the context's profile to the default profile type, so it only works when the
            ' profile object is of that type.
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Slices 384 characters from the string resource, starting at offset 364457. False marks
        ' the text as not ASCII-only. This depends on SetStringResourcePointer having run in
        ' FrameworkInitialize.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(364457, 384, False))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblUserName() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        ' Stores the control in the base class field, so the base class's code can fill in its
        ' text at run time.
        Me.lblUserName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblUserName"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblEmail() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblEmail = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblEmail"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblIsApproved() As System.Web.UI.WebControls.Label
        Dim ctrl As New System.Web.UI.WebControls.Label()
        Me.lblIsApproved = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblIsApproved"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbntBack() As System.Web.UI.WebControls.Button
        Dim backButton As New System.Web.UI.WebControls.Button()
        Me.bntBack = backButton
        backButton.TemplateControl = Me
        backButton.ApplyStyleSheetSkin(Me)
        backButton.ID = "bntBack"
        backButton.Text = "返 回"
        ' A newly created button has no handlers, so the removal finds nothing. The add that
        ' follows attaches the base click handler exactly once.
        RemoveHandler backButton.Click, AddressOf MyBase.bntBack_Click
        AddHandler backButton.Click, AddressOf MyBase.bntBack_Click
        Return backButton
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Children render in the order they are added here. Literals and controls alternate so
        ' that each label ends up inside its own table cell, and the button sits in the last row.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(364841, 289, False))
        Dim userNameLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblUserName()
        parser.AddParsedSubObject(userNameLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    电子邮箱" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim emailLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblEmail()
        parser.AddParsedSubObject(emailLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width: 100px"">" & vbCrLf & "                    是否激活" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim isApprovedLabel As System.Web.UI.WebControls.Label = Me.__BuildControllblIsApproved()
        parser.AddParsedSubObject(isApprovedLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td colspan=""2"" style=""text-align: center;"">" & vbCrLf & "                    "))
        Dim backButton As System.Web.UI.WebControls.Button = Me.__BuildControlbntBack()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_profile_viewbaseinfo_aspx)
        ' A path relative to this page's folder, so it resolves to ~/admin/form.master, the same
        ' file named in the dependency list.
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        ' The names "navigator" and "content" must match content placeholders in the master page.
        ' The builder methods run only when the master instantiates these templates.
        Me.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Me.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Must come before the tree is built, since the templates read their literals at offsets
        ' into this resource.
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' A fixed value, so every instance of this page class reports the same type hash.
        Return -2001743320
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Adds no behaviour of its own; request handling is left entirely to the base page.
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
