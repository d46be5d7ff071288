' Serves the request path ~/admin/PrivateMessage/dowloadfile.aspx with a page that has no controls
' of its own, so the response comes entirely from the base class. The first construction loads the
' string resource and the dependency list into shared fields. FrameworkInitialize then hands those
' to each new instance, and ProcessRequest forwards straight to the base.
Imports Tordevik.Web
Namespace Global.ASP
    ''' <summary>
    ''' Page class for the download handler. It has no markup, so all of its behaviour comes from
    ''' the Tordevik.Web.Manage.PrivateMessage.dowloadfile base class.
    ''' </summary>
    Public Class admin_privatemessage_dowloadfile_aspx
        Inherits Tordevik.Web.Manage.PrivateMessage.dowloadfile
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Set after the first constructor run so later instances reuse the shared string resource
        ''' and dependency list instead of reading them again.
        ''' </summary>
        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub New()
            MyBase.New()
            MyBase.AppRelativeVirtualPath = "~/admin/PrivateMessage/dowloadfile.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                ' A one-slot array: the page's own file is the only dependency listed.
                Dim dependencies(0) As String
                dependencies(0) = "~/admin/PrivateMessage/dowloadfile.aspx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_privatemessage_dowloadfile_aspx)
            Me.InitializeCulture()
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Overrides Sub FrameworkInitialize()
            ' Base initialization runs first, then the shared string resource is attached before
            ' the tree is built, and dependencies are added last.
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 5381
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
