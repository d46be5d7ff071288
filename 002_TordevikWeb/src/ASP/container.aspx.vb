' Serves the admin container page, whose static markup is held in one string resource shared by
' every instance of the class. The constructor loads that resource and the file dependency list
' once per type. FrameworkInitialize then attaches the resource, builds the page from it and
' registers the dependencies.
Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_container_aspx
    Inherits Tordevik.Web.Manage.Base
    Implements System.Web.SessionState.IRequiresSessionState

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()> _
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/admin/container.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(0) As String
            dependencies(0) = "~/admin/container.aspx"
            __fileDependencies = GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Returning False turns off ASP.NET's name-based wiring of handlers such as Page_Load, so any
    ''' handler has to be attached explicitly.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
        Get
            Return Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As admin_container_aspx)
        InitializeCulture()
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        ' The whole body is a single literal read from the shared resource, selected by the two
        ' numeric arguments. It can only be read after SetStringResourcePointer has run.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(380763, 4960, False))
    End Sub

    <DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Must come before __BuildControlTree, because the literal built there is read from this
        ' resource.
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1236230536
    End Function

    <DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
