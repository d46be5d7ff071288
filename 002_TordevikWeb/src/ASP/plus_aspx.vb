' Maps the ~/plus.aspx path onto the Tordevik.Web.plus page type. The constructor sets the virtual
' path and builds the file dependency list once. FrameworkInitialize then applies culture setup
' and attaches that list to each instance. ProcessRequest hands the request straight to the base
' page.
Imports Tordevik.Web
Namespace Global.ASP
    ''' <summary>
    ''' Serves ~/plus.aspx with read-write session state, so ASP.NET locks the session per request
    ''' and requests from one session to it never overlap.
    ''' </summary>
    Public Class plus_aspx
        Inherits Global.Tordevik.Web.plus
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' Shared across every instance of this page type, so it stays True once the first
        ''' constructor has run.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the wrapped list that FrameworkInitialize attaches to each instance. It is Nothing
        ''' until the first constructor fills it.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/plus.aspx"
            ' Only the first instance builds the Shared dependency list; later instances reuse it.
            If Not __initialized Then
                Dim dependencies(0) As String
                dependencies(0) = "~/plus.aspx"
                __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected ReadOnly Property Profile As System.Web.Profile.DefaultProfile
            Get
                ' Throws InvalidCastException if the configured profile object is not a
                ' DefaultProfile.
                Return CType(Me.Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected ReadOnly Property ApplicationInstance As System.Web.HttpApplication
            Get
                Return Me.Context.ApplicationInstance
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As plus_aspx)
            Me.InitializeCulture()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            ' Attaches the Shared list built in New, so ~/plus.aspx is recorded as this instance's
            ' file dependency.
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns the same fixed value for every instance.
            Return 5381
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
