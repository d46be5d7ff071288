' Serves ~/admin/Ajax/checkfiletype.aspx through page logic inherited from
' Tordevik.Web.Manage.Ajax.checkfiletype and adds no request handling of its own. The constructor
' sets the virtual path and builds a shared dependency list once. On each request,
' FrameworkInitialize applies culture and attaches that list. IRequiresSessionState gives the
' handler read and write session access.
Imports Tordevik.Web
Imports Tordevik

Namespace Global.ASP
    Public Class admin_ajax_checkfiletype_aspx
        Inherits Tordevik.Web.Manage.Ajax.checkfiletype
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        Private Shared initialized As Boolean
        Private Shared fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Ajax/checkfiletype.aspx"
            ' Shared fields belong to the type, so only the first instance builds the dependency
            ' list and later ones reuse it.
            If Not initialized Then
                Dim dependencies As String() = New String(0) {}
                dependencies(0) = "~/admin/Ajax/checkfiletype.aspx"
                fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                ' CType throws InvalidCastException if the context profile is not a
                ' DefaultProfile.
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Sub BuildControlTree(ByVal ctrl As admin_ajax_checkfiletype_aspx)
            Me.InitializeCulture()
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.BuildControlTree(Me)
            ' This depends on the constructor having already filled fileDependencies, and culture
            ' is set before the list is attached.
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
