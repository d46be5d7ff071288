' Handles ~/admin/Ajax/module_ajax.aspx with page logic inherited from
' Tordevik.Web.Manage.Column.module_ajax and adds no handling of its own. The constructor sets the
' virtual path and builds the dependency list once per type. Each request then runs
' FrameworkInitialize, which applies culture and attaches that list, before ProcessRequest
' delegates to the base. Session state is required for read and write.
Imports Tordevik.Web
Imports Tordevik

Namespace Global.ASP
    Public Class admin_ajax_module_ajax_aspx
        Inherits Tordevik.Web.Manage.Column.module_ajax
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        Private Shared initialized As Boolean
        Private Shared fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Ajax/module_ajax.aspx"
            ' initialized and fileDependencies are Shared, so every later instance skips this
            ' block and reuses the first result.
            If Not initialized Then
                Dim dependencies As String() = New String(0) {}
                dependencies(0) = "~/admin/Ajax/module_ajax.aspx"
                fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                ' If the profile is not a DefaultProfile, CType throws InvalidCastException.
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Sub BuildControlTree(ByVal ctrl As admin_ajax_module_ajax_aspx)
            Me.InitializeCulture()
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.BuildControlTree(Me)
            ' This expects fileDependencies to be filled already, which the constructor guarantees
            ' before any instance runs.
            MyBase.AddWrappedFileDependencies(fileDependencies)
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 5381
        End Function

        <DebuggerNonUserCode()>
        Public Overloads Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
