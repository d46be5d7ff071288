' Builds a dialog page on ../blank.Master whose content is a ScriptManagerProxy followed by a
' block of markup from the page's string resource. The proxy references the admaster.asmx web
' service, so ASP.NET AJAX emits a client-side proxy that script on the page can call. The shared
' fields are filled by the first constructed instance and reused by later ones.
Imports Tordevik.Web
Imports System.Web.UI

Namespace Global.ASP
    Public Class admin_dialog_selectadmaster_aspx
        Inherits Tordevik.Web.Manage.Dialog.selectadmaster
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        ''' <summary>
        ''' Set by the first constructor run; it guards the one-time resource read and the wrapping
        ''' of the two dependency files.
        ''' </summary>
        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Dialog/selectadmaster.aspx"
            If Not __initialized Then
                __stringResource = MyBase.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/admin/Dialog/selectadmaster.aspx"
                dependencies(1) = "~/admin/blank.Master"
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
        Private Function __BuildControl__control3() As ServiceReference
            Dim reference As New ServiceReference()
            ' Relative to this page's folder, so it points at ~/admin/service/admaster.asmx.
            reference.Path = "../service/admaster.asmx"
            Return reference
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ServiceReferenceCollection)
            Dim reference As ServiceReference = __BuildControl__control3()
            __ctrl.Add(reference)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManagerProxy1() As ScriptManagerProxy
            ' A ScriptManagerProxy needs a ScriptManager elsewhere on the page and fails at run
            ' time without one.
            Dim proxy As New ScriptManagerProxy()
            ScriptManagerProxy1 = proxy
            proxy.TemplateControl = Me
            proxy.ID = "ScriptManagerProxy1"
            ' Adds the single service reference to the proxy's Services collection.
            __BuildControl__control2(proxy.Services)
            Return proxy
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            ' Children are whitespace, the proxy, then a resource literal located by offset and
            ' length; with no custom render method they render in this order.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim proxy As ScriptManagerProxy = __BuildControlScriptManagerProxy1()
            parser.AddParsedSubObject(proxy)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(505318, 1935, False))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As admin_dialog_selectadmaster_aspx)
            ' Resolves to ~/admin/blank.Master, the second dependency listed in the constructor.
            __ctrl.MasterPageFile = "../blank.Master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            ' Binds __BuildControlContent1 to the master page's "content" placeholder.
            MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' The pointer must be set before the content's resource literal is created from it.
            MyBase.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(__fileDependencies)
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1088804217
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
