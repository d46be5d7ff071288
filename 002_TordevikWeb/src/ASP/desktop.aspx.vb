Imports Tordevik.Web
Imports Tordevik.Web.Manage
Imports System.Web
Imports System.Web.UI
Namespace Global.ASP
Public Class admin_desktop_aspx
    Inherits Tordevik.Web.Manage.desktop
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared across every instance of the page, so the resource read and dependency wrapping in
    ''' the constructor run once per application domain, not once per request.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/desktop.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies As String() = New String(1) {}
            dependencies(0) = "~/admin/desktop.aspx"
            dependencies(1) = "~/admin/blank.Master"
            ' Both the page file and its master are passed, so each instance later registers a
            ' dependency on both files.
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
        Get
            ' CType throws InvalidCastException when the current profile is not a DefaultProfile.
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance As HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As ServiceReference
        Dim reference As New ServiceReference()
        ' The proxy registers this service with the page's ScriptManager so that client script can
        ' call it.
        reference.Path = "service/updatewidgets.asmx"
        Return reference
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(__ctrl As ServiceReferenceCollection)
        Dim reference As ServiceReference = __BuildControl__control3()
        __ctrl.Add(reference)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlScriptManagerProxy1() As ScriptManagerProxy
        Dim proxy As New ScriptManagerProxy()
        ' Assigned to the inherited ScriptManagerProxy1 member before it is configured, so
        ' code-behind sees the same instance.
        ScriptManagerProxy1 = proxy
        proxy.TemplateControl = Me
        proxy.ID = "ScriptManagerProxy1"
        __BuildControl__control2(proxy.Services)
        Return proxy
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As Tordevik.Control.WidgetLoader
        ' Unlike WidgetLoader1 and WidgetLoader2, this loader gets no ID and is stored in no
        ' member, so it can be reached only through the control tree.
        Dim loader As New Tordevik.Control.WidgetLoader()
        loader.TemplateControl = Me
        loader.ApplyStyleSheetSkin(Me)
        loader.Path = "UserControls/Widgets/product/widget.ascx"
        Return loader
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As Tordevik.Control.WidgetLoader
        Dim loader As New Tordevik.Control.WidgetLoader()
        loader.TemplateControl = Me
        loader.ApplyStyleSheetSkin(Me)
        loader.Path = "UserControls/Widgets/PrivateMessage/widget.ascx"
        Return loader
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlWidgetLoader2() As Tordevik.Control.WidgetLoader
        Dim loader As New Tordevik.Control.WidgetLoader()
        WidgetLoader2 = loader
        loader.TemplateControl = Me
        loader.ApplyStyleSheetSkin(Me)
        loader.ID = "WidgetLoader2"
        loader.Path = "UserControls/Widgets/stat/widget.ascx"
        Return loader
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlWidgetLoader1() As Tordevik.Control.WidgetLoader
        Dim loader As New Tordevik.Control.WidgetLoader()
        WidgetLoader1 = loader
        loader.TemplateControl = Me
        loader.ApplyStyleSheetSkin(Me)
        loader.ID = "WidgetLoader1"
        loader.Path = "UserControls/Widgets/koocms/widget.ascx"
        Return loader
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(__ctrl As Control)
        ' Children are added through IParserAccessor in order, so the order of these calls is the
        ' rendered order of the markup and the widgets.
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim proxy As ScriptManagerProxy = __BuildControlScriptManagerProxy1()
        parser.AddParsedSubObject(proxy)
        ' Each resource-based literal copies one slice of the string resource set in
        ' FrameworkInitialize. The slices are contiguous: 385723 + 1355 = 387078, where the next
        ' slice starts, and the last one ends at 389114 + 934 = 390048.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(385723, 1355, False))
        Dim productLoader As Tordevik.Control.WidgetLoader = __BuildControl__control4()
        parser.AddParsedSubObject(productLoader)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(387078, 647, False))
        Dim messageLoader As Tordevik.Control.WidgetLoader = __BuildControl__control5()
        parser.AddParsedSubObject(messageLoader)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(387725, 756, False))
        Dim statLoader As Tordevik.Control.WidgetLoader = __BuildControlWidgetLoader2()
        parser.AddParsedSubObject(statLoader)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(388481, 633, False))
        Dim systemLoader As Tordevik.Control.WidgetLoader = __BuildControlWidgetLoader1()
        parser.AddParsedSubObject(systemLoader)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(389114, 934, False))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(__ctrl As admin_desktop_aspx)
        __ctrl.Title = ""
        __ctrl.MasterPageFile = "blank.Master"
        ' Culture is set before the content template is registered and before any child control is
        ' built.
        Me.InitializeCulture()
        ' The template is not run here. The builder keeps a delegate to __BuildControlContent1,
        ' which runs only when the master page instantiates the "content" template into its
        ' placeholder.
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Must come before __BuildControlTree, because the resource-based literals read from this
        ' pointer when they are built.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        ' The dependencies prepared once in the constructor are attached to each new instance
        ' during initialization.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1002796543
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
