' Builds the admin page that triggers publishing through the publish web service. A navigation
' trail fills the master's "navigator" region. The "content" region holds a script manager proxy
' followed by one block of markup read from the string resource. This page adds no list box or
' render delegate, so the content region renders its three children in the order they are added.
' The constructor prepares the shared resource and dependencies once, and FrameworkInitialize
' applies them to each instance.
Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_publish_releaseindexpage_aspx
    Inherits Tordevik.Web.Manage.Publish.releaseIndexPage
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Once true, constructors skip the resource read and the dependency wrapping and reuse the
    ''' shared fields.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Publish/releaseIndexPage.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/Publish/releaseIndexPage.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            ' The page, both masters and the footer control make up the four entries.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            ' The cast fails at run time if the configured profile type is not DefaultProfile.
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
        ' Plain HTML text for the m_position div, with &gt; entities separating the trail entries.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    <div id=""m_position"">" & vbCrLf & "        首页 &gt; 生成管理&gt;生成首页" & vbCrLf & "    </div>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As System.Web.UI.ServiceReference
        Dim reference As New System.Web.UI.ServiceReference()
        ' Resolved from ~/admin/Publish/, this gives ~/admin/service/publish.asmx.
        reference.Path = "../service/publish.asmx"
        Return reference
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.ServiceReferenceCollection)
        Dim reference As System.Web.UI.ServiceReference = __BuildControl__control3()
        __ctrl.Add(reference)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlScriptManagerProxy1() As System.Web.UI.ScriptManagerProxy
        Dim proxy As New System.Web.UI.ScriptManagerProxy()
        ' Sets the inherited ScriptManagerProxy1 member so page code works with this instance.
        ScriptManagerProxy1 = proxy
        proxy.TemplateControl = Me
        proxy.ID = "ScriptManagerProxy1"
        __BuildControl__control2(proxy.Services)
        Return proxy
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As System.Web.UI.Control)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' A leading whitespace literal keeps the markup spacing in front of the proxy.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim proxy As System.Web.UI.ScriptManagerProxy = __BuildControlScriptManagerProxy1()
        parser.AddParsedSubObject(proxy)
        ' With no render delegate, the rest of the region is a single resource-backed literal of
        ' 6507 bytes starting at offset 24312. It is added after the proxy, so it renders after
        ' it.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(24312, 6507, False))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_publish_releaseindexpage_aspx)
        __ctrl.Title = ""
        __ctrl.MasterPageFile = "../form.master"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent1)))
        ' Both names must match placeholder IDs in the master, or building the page fails.
        MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' A content page allows only whitespace outside its content templates, which is why these
        ' top-level literals hold only line breaks.
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' The literal built in __BuildControlContent2 reads its bytes through this pointer, so the
        ' pointer must be set first.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        ' Every instance registers the shared list of four files.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1985611723
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
