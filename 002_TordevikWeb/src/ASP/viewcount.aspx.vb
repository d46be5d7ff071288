' Gives Tordevik.Web.ads.viewcount a home at ~/ads/viewcount.aspx with no controls of its own. The
' constructor registers the page's own file as its only dependency, once per type, through the
' shared fields. FrameworkInitialize runs the base setup, sets the culture, and attaches that
' dependency. IRequiresSessionState gives read-write session state.
Imports Tordevik.Web
Namespace Global.ASP
    ''' <summary>
    ''' Endpoint page with no markup controls. Whatever it outputs comes from
    ''' Tordevik.Web.ads.viewcount.
    ''' </summary>
    Public Class ads_viewcount_aspx
        Inherits Tordevik.Web.ads.viewcount
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Shared flag that guards the one-time wrapping of the dependency list across all
        ''' instances.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/ads/viewcount.aspx"
            If Not __initialized Then
                Dim dependencies As String() = New String(0) {}
                dependencies(0) = "~/ads/viewcount.aspx"
                ' The wrapped list is stored in a shared field and added to each instance in
                ' FrameworkInitialize.
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As ads_viewcount_aspx)
            ' Sets the culture only; the tree stays empty, so all output comes from the base
            ' class.
            Me.InitializeCulture()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' The same constant as the show page; both pages add no controls.
            Return 5381
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' No extra handling; the base page processes the request.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
