' Maps ~/admin/Ajax/filename.aspx onto behaviour inherited from Tordevik.Web.Manage.Ajax.filename,
' and ProcessRequest passes each request straight to the base. The constructor records the path
' and builds one shared dependency list for the type. FrameworkInitialize sets culture and
' attaches that list on every request. The handler asks for read and write session state.
Imports Tordevik.Web
Namespace Global.ASP
    Public Class admin_ajax_filename_aspx
        Inherits Tordevik.Web.Manage.Ajax.filename
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        Private Shared initialized As Boolean
        Private Shared fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Ajax/filename.aspx"
            ' The guard uses a Shared flag, so GetWrappedFileDependencies runs only when the first
            ' instance is built.
            If Not initialized Then
                Dim dependencies As String() = New String(0) {}
                dependencies(0) = "~/admin/Ajax/filename.aspx"
                fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                ' The cast fails with InvalidCastException when the profile is of another type.
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Sub BuildControlTree(ByVal ctrl As admin_ajax_filename_aspx)
            Me.InitializeCulture()
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.BuildControlTree(Me)
            ' This uses the list stored by the constructor and runs after the base initialisation
            ' and culture setup.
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
