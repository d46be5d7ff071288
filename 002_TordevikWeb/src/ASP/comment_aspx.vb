' Binds ~/comment.aspx to the Tordevik.Web.comment page and enables session state for it. Its
' control tree adds no controls, so whatever the page outputs comes from the base class's own
' handlers. The constructor records the dependency on the .aspx file once for the type, and
' FrameworkInitialize attaches it after the base setup and the culture call.
Imports Tordevik.Web
Namespace Global.ASP
    Public Class comment_aspx
        Inherits Global.Tordevik.Web.comment
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Set by the first instance, so the Shared dependency array is not rebuilt for each
        ''' request.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/comment.aspx"
            If Not __initialized Then
                Dim dependencies(0) As String
                dependencies(0) = "~/comment.aspx"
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
        Private Sub __BuildControlTree(__ctrl As comment_aspx)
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
            ' A constant the page framework uses in view-state checks; login_aspx returns the same
            ' value.
            Return 5381
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
