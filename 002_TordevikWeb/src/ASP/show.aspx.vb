' Hosts Tordevik.Web.ads.show at ~/ads/show.aspx with an empty control tree. Building it only sets
' the culture, so the response is whatever the base class writes. The dependency list is wrapped
' once per type and attached on each FrameworkInitialize, after the base setup.
' IRequiresSessionState gives requests read-write session state.
Imports Tordevik.Web
Namespace Global.ASP
    ''' <summary>
    ''' Ad display endpoint with no markup controls. Output comes from Tordevik.Web.ads.show.
    ''' </summary>
    Public Class ads_show_aspx
        Inherits Tordevik.Web.ads.show
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Becomes True after the first constructor, so later instances reuse the wrapped
        ''' dependency list.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/ads/show.aspx"
            If Not __initialized Then
                Dim dependencies As String() = New String(0) {}
                dependencies(0) = "~/ads/show.aspx"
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
        Private Sub __BuildControlTree(ByVal __ctrl As ads_show_aspx)
            ' Only the culture is set; no controls are added, so nothing renders beyond the base
            ' class output.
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
            ' Viewcount returns this same constant, and both pages have empty control trees.
            Return 5381
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            ' Hands the whole request to the base page.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
