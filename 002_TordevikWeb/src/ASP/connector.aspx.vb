' Serves the file-browser connector at a fixed app-relative path by passing each request to the
' base connector's ProcessRequest, with session state available through IRequiresSessionState. The
' first instance records the page and its config control as file dependencies in shared fields,
' which every later instance reuses. FrameworkInitialize builds the control tree with the config
' control, attaches those dependencies and turns tracing off.
Imports Tordevik.Web
Imports System.Web
Imports System.Web.UI

Namespace Global.ASP
Public Class admin_ckfinder_core_connector_aspx_connector_aspx
    Inherits CKFinder.Connector.Connector
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Shared by all instances, so the dependency list is built once rather than on every request.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/ckfinder/core/connector/aspx/connector.aspx"
        If Not __initialized Then
            ' A VB bound of 1 gives two slots, indices 0 and 1.
            Dim dependencies(1) As String
            dependencies(0) = "~/admin/ckfinder/core/connector/aspx/connector.aspx"
            dependencies(1) = "~/admin/ckfinder/config.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            ' Returning False means handlers named by convention, such as Page_Load, are not wired
            ' up automatically.
            Return False
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControlConfigFile() As admin_ckfinder_config_ascx
        Dim control As New admin_ckfinder_config_ascx()
        ' The control is stored in ConfigFile before it is initialized against this page.
        ConfigFile = control
        control.InitializeAsUserControl(Me.Page)
        control.ID = "ConfigFile"
        Return control
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_ckfinder_core_connector_aspx_connector_aspx)
        ' Culture is set before any child control is created.
        Me.InitializeCulture()
        Dim configControl As admin_ckfinder_config_ascx = __BuildControlConfigFile()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(configControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
        ' Dependencies are attached only after the tree exists.
        MyBase.AddWrappedFileDependencies(__fileDependencies)
        MyBase.TraceEnabled = False
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 140378849
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
