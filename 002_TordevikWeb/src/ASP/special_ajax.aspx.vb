' Serves ~/admin/Ajax/special_ajax.aspx with logic inherited from
' Tordevik.Web.Manage.Special.naviposition_ajax, so the file name and the base type differ. The
' constructor sets the path and builds a shared dependency list once. FrameworkInitialize applies
' culture and attaches that list on each request, and ProcessRequest defers to the base. The
' handler needs read and write session access.
Imports Tordevik.Web
Imports Tordevik

Namespace Global.ASP
    Public Class admin_ajax_special_ajax_aspx
        Inherits Tordevik.Web.Manage.Special.naviposition_ajax
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        Private Shared initialized As Boolean
        Private Shared fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Ajax/special_ajax.aspx"
            ' Because the flag is Shared, only the first constructed instance builds the list and
            ' every other one reuses it.
            If Not initialized Then
                Dim dependencies As String() = New String(0) {}
                dependencies(0) = "~/admin/Ajax/special_ajax.aspx"
                fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                ' This throws InvalidCastException when the context profile has another type.
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Sub BuildControlTree(ByVal ctrl As admin_ajax_special_ajax_aspx)
            Me.InitializeCulture()
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.BuildControlTree(Me)
            ' The list comes from the constructor, and it is attached only after the base
            ' initialisation and the culture step.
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
