' Builds the control tree of an admin page that shows one menu operation item's details under the
' form master page: a breadcrumb goes into the "navigator" placeholder, and three labels plus a
' return button go into "content". The constructor loads the string resource and file dependency
' list once into shared fields, and FrameworkInitialize then uses them to build each instance. The
' labels and button are stored in inherited fields, so code in menuoperationinfo can fill their
' text and handle the click.
Imports Tordevik.Web
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Tordevik.Web.Manage.Module

Namespace Global.ASP
Public Class admin_menu_menuoperationinfo_aspx
    Inherits menuoperationinfo
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by every instance; it becomes True after the first constructor fills the two shared
    ''' fields below, so later pages reuse them instead of reading them again.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Set on every instance, before the one-time block, because the resource and dependency
        ' calls run against this page.
        MyBase.AppRelativeVirtualPath = "~/admin/Menu/menuoperationinfo.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' A bound of 3 gives four slots, indices 0 to 3; adding a dependency means raising the
            ' bound.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Menu/menuoperationinfo.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' Ties the page to its own file, both master pages and the footer control, so that a
            ' change to any of them invalidates it.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    '''<summary>
    '''Profile 属性。
    '''</summary>
    '''<remarks>
    '''自动生成的属性。
    '''</remarks>
    Protected Shadows ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            ' CType throws if the context's profile is not a DefaultProfile.
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance 属性。
    '''</summary>
    '''<remarks>
    '''自动生成的属性。
    '''</remarks>
    Protected Shadows ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' Breadcrumb whose middle link leads back to moduleright.aspx.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "   " & vbCrLf & "        首页 &gt; <a href=""moduleright.aspx"">" & vbCrLf & "            菜单管理</a> &gt; 菜单操作项详细信息" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControllabOperationName() As Label
        Dim label As New Label()
        ' Stored in the inherited field before returning, so base-class code can set the real
        ' text; until then the label shows "Label".
        labOperationName = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "labOperationName"
        label.Text = "Label"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllabDescription() As Label
        Dim label As New Label()
        labDescription = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "labDescription"
        label.Text = "Label"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllabResGuid() As Label
        Dim label As New Label()
        labResGuid = label
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "labResGuid"
        label.Text = "Label"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnReturn() As Global.Tordevik.Control.Button
        Dim button As New Global.Tordevik.Control.Button()
        btnReturn = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btnReturn"
        button.Text = "返 回"
        ' Removing before adding leaves exactly one subscription of btnReturn_Click, even if this
        ' builder runs more than once on the same button.
        RemoveHandler button.Click, AddressOf MyBase.btnReturn_Click
        AddHandler button.Click, AddressOf MyBase.btnReturn_Click
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        ' This first fragment is read by offset and length from the shared string resource, which
        ' FrameworkInitialize must point to before the tree is built.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(340428, 312, False))
        Dim operationNameLabel As Label = __BuildControllabOperationName()
        parser.AddParsedSubObject(operationNameLabel)
        ' Closes the operation-name row and opens the description row; the label's output follows
        ' the non-breaking space.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    操作说明" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    &nbsp;"))
        Dim descriptionLabel As Label = __BuildControllabDescription()
        parser.AddParsedSubObject(descriptionLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" style=""width:100px"">" & vbCrLf & "                    权限标识符" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim resGuidLabel As Label = __BuildControllabResGuid()
        parser.AddParsedSubObject(resGuidLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
        Dim returnButton As Global.Tordevik.Control.Button = __BuildControlbtnReturn()
        parser.AddParsedSubObject(returnButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_menu_menuoperationinfo_aspx)
        ' Relative to ~/admin/Menu, so it resolves to ~/admin/form.master, the same file listed as
        ' a dependency.
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        ' Each name must match a content placeholder ID in the master page, or the template has
        ' nowhere to go.
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Must come before __BuildControlTree, whose content builder reads from this resource.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' Returns a constant, so every instance of this page type reports the same hash.
        Return -453975116
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        ' Passes straight to the base page, which runs the full page lifecycle, including
        ' FrameworkInitialize.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
