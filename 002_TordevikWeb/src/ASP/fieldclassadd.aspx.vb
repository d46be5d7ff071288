' Builds the admin page for adding a user-defined category. The constructor loads the string
' resource and file dependencies once. On each request, it builds a control tree that fills two
' content placeholders of the form.master master page. The "navigator" template emits a
' breadcrumb, and the "content" template mixes literal HTML with a class-name text box, a "Next"
' button, a "Back" button and a validator summary. Each control is stored in an inherited field
' and wired to the base class's click handlers. FrameworkInitialize relies on the constructor
' having filled the shared resource and dependencies.
Imports Tordevik.Web
Imports Tordevik.Web.Manage.CustomFields

Namespace Global.ASP
Public Class admin_customfields_fieldclassadd_aspx
    Inherits fieldclassadd
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by all instances, so once set, later constructors skip loading the resource and
    ''' building the dependency list.
    ''' </summary>
    Private Shared __initialized As Boolean

    ''' <summary>
    ''' Each instance points at this resource in FrameworkInitialize so that resource-based literals
    ''' in the content template can be read.
    ''' </summary>
    Private Shared __stringResource As Object

    ''' <summary>
    ''' Wrapped list of the files this page depends on, added to every instance during
    ''' FrameworkInitialize.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/CustomFields/fieldclassadd.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            ' An upper bound of 3 gives four slots: the page, both master pages in the chain and
            ' the footer user control.
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/CustomFields/fieldclassadd.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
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
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''ApplicationInstance 属性。
    '''</summary>
    '''<remarks>
    '''自动生成的属性。
    '''</remarks>
    Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return MyBase.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' Breadcrumb linking back to fieldclasslist.aspx, rendered in the master's "navigator"
        ' placeholder.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & " <div id=""m_position"">" & vbCrLf & "       首页 &gt; <a href=""fieldclasslist.aspx"">用户自定义分类管理</a>  &gt; 新增用户自定义分类</div>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtClassName() As System.Web.UI.WebControls.TextBox
        Dim ctrl As New System.Web.UI.WebControls.TextBox()
        ' Assigning the inherited field lets base-class code such as btnOk_Click read the entered
        ' name.
        txtClassName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtClassName"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnOk() As Tordevik.Control.Button
        Dim ctrl As New Tordevik.Control.Button()
        btnOk = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnOk"
        ctrl.EnableClientValidate = True
        ctrl.Text = "下一步"
        ' Removing the handler before adding it keeps exactly one subscription, even if this
        ' builder runs again for the same control.
        RemoveHandler ctrl.Click, AddressOf MyBase.btnOk_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnOk_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Tordevik.Control.Button
        Dim ctrl As New Tordevik.Control.Button()
        btnBack = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnBack"
        ctrl.Text = "返 回"
        RemoveHandler ctrl.Click, AddressOf MyBase.btnBack_Click
        AddHandler ctrl.Click, AddressOf MyBase.btnBack_Click
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlsummary1() As Tordevik.Control.Validator.ValidatorSummary
        Dim ctrl As New Tordevik.Control.Validator.ValidatorSummary()
        summary1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "summary1"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' The opening markup of this template is read from the shared string resource instead of
        ' an inline string.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(42525, 324, False))
        Dim classNameBox As System.Web.UI.WebControls.TextBox = __BuildControltxtClassName()
        parser.AddParsedSubObject(classNameBox)
        ' The order of AddParsedSubObject calls is the render order: markup, text box, closing
        ' cells, Next, spacer, Back, table end, then the summary.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("                " & vbCrLf & "                </td>  " & vbCrLf & "            </tr>" & vbCrLf & "             <tr>" & vbCrLf & "                <td colspan=""3"" align=""center"">" & vbCrLf & "                    "))
        Dim okButton As Tordevik.Control.Button = __BuildControlbtnOk()
        parser.AddParsedSubObject(okButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl("&nbsp;" & vbCrLf & "                    "))
        Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "    </div>" & vbCrLf & "     "))
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsummary1()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_customfields_fieldclassadd_aspx)
        ' The path is relative to the page's folder, so it resolves to ~/admin/form.master, which
        ' matches the dependency list.
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        ' The names must match ContentPlaceHolder IDs in the master page; each template builds its
        ' controls only when the master instantiates it.
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Must run before the tree is built, because the content template creates literals from
        ' this resource.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        ' Registers the dependencies so that a change to any of the four listed files invalidates
        ' this page.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        ' Returns a fixed value that the framework uses for this page type when checking view
        ' state.
        Return -1713139933
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        ' Defers to the base page, which runs the full lifecycle, including FrameworkInitialize
        ' and the button click events.
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
