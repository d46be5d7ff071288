' Serves the change-link dialog on the blank master page. Its whole "content" region is a single
' literal of static markup taken from the shared string resource. FrameworkInitialize points the
' instance at that resource, builds the tree and adds the two file dependencies. No server
' controls or event handlers are created.
Imports Tordevik.Web
Namespace Global.ASP
    Public Class admin_dialog_changelink_aspx
        Inherits Tordevik.Web.Manage.Dialog.changelink
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' The first instance reads the string resource and wraps the dependency list for the page
        ''' and its master; later instances reuse both.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Dialog/changelink.aspx"
            If Not admin_dialog_changelink_aspx.__initialized Then
                admin_dialog_changelink_aspx.__stringResource = MyBase.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/admin/Dialog/changelink.aspx"
                dependencies(1) = "~/admin/blank.Master"
                admin_dialog_changelink_aspx.__fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                admin_dialog_changelink_aspx.__initialized = True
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

        ''' <summary>
        ''' The literal is cut from the shared resource at the given position and length, so changes
        ''' to this dialog's markup live in the resource, not in this method.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(472588, 2149, False))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As admin_dialog_changelink_aspx)
            ' The title is left empty, and the master path is resolved relative to this page's
            ' folder.
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "../blank.Master"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' The resource pointer is set before the tree is built because the content literal reads
        ''' from it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(admin_dialog_changelink_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(admin_dialog_changelink_aspx.__fileDependencies)
        End Sub

        ''' <summary>
        ''' Constant type identifier supplied to the page framework.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1005266328
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
