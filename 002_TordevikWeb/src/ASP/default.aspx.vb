' Ties the admin default page URL to the behaviour in Tordevik.Web.Manage._default and supplies
' its markup. On first use, the constructor reads the string resource and wraps the dependency
' list, keeping both in shared fields that later instances reuse. FrameworkInitialize points the
' page at that resource and builds a control tree. The tree is one literal cut from the resource,
' so the page adds no server controls of its own. ProcessRequest defers straight to the base page.
Imports Tordevik.Web
Imports System.Web.UI

Namespace Global.ASP

Public Class admin_default_aspx
    Inherits Tordevik.Web.Manage._default
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    ''' <summary>
    ''' Set after the first constructor run, so later instances skip reading the resource and
    ''' rebuilding the dependency list.
    ''' </summary>
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/default.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(0) As String
            dependencies(0) = "~/admin/default.aspx"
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

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_default_aspx)
        Me.InitializeCulture()
        Dim parser As IParserAccessor = __ctrl
        ' The whole page output is a single slice of the string resource, chosen by offset and
        ' length.
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(371910, 7066, False))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' Has to come before __BuildControlTree, because the resource-based literal created there
        ' reads its text through this pointer.
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1236230536
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
