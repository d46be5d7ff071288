' Builds the ad-position selection dialog in the blank master's "content" region. The region holds
' a ScriptManagerProxy that registers one web service reference, then a block of static markup
' from the string resource. Registering the service through the proxy makes the ScriptManager on
' the page emit a client proxy, so script in the markup can call the service. Like any
' ScriptManagerProxy, this one needs a ScriptManager elsewhere on the page. Shared static fields
' keep the resource and dependency list after the first instance fills them.
Imports Tordevik.Web
Namespace Global.ASP
    Public Class admin_dialog_selectadpostion_aspx
        Inherits Tordevik.Web.Manage.Dialog.selectadpostion
        Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        ''' <summary>
        ''' Sets the virtual path on every instance; the resource and the two dependencies are
        ''' loaded only on the first construction.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.AppRelativeVirtualPath = "~/admin/Dialog/selectadpostion.aspx"
            If Not admin_dialog_selectadpostion_aspx.__initialized Then
                admin_dialog_selectadpostion_aspx.__stringResource = MyBase.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/admin/Dialog/selectadpostion.aspx"
                dependencies(1) = "~/admin/blank.Master"
                admin_dialog_selectadpostion_aspx.__fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
                admin_dialog_selectadpostion_aspx.__initialized = True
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
        ''' The path is relative to this page's folder, so it points at adpostion.asmx in a service
        ''' folder beside the Dialog folder.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As System.Web.UI.ServiceReference
            Dim reference As System.Web.UI.ServiceReference = New System.Web.UI.ServiceReference()
            reference.Path = "../service/adpostion.asmx"
            Return reference
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control2(ByVal __ctrl As System.Web.UI.ServiceReferenceCollection)
            Dim reference As System.Web.UI.ServiceReference = Me.__BuildControl__control3()
            __ctrl.Add(reference)
        End Sub

        ''' <summary>
        ''' The proxy merges its Services collection into the page's ScriptManager; the reference
        ''' built in __BuildControl__control3 is its only entry.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlScriptManagerProxy1() As System.Web.UI.ScriptManagerProxy
            Dim ctrl As System.Web.UI.ScriptManagerProxy = New System.Web.UI.ScriptManagerProxy()
            ScriptManagerProxy1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "ScriptManagerProxy1"
            Me.__BuildControl__control2(ctrl.Services)
            Return ctrl
        End Function

        ''' <summary>
        ''' Content is a whitespace literal, the proxy, then one literal cut from the shared
        ''' resource at the given position and length, with the last argument marking that block as
        ''' ASCII-only.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlContent1(ByVal __ctrl As System.Web.UI.Control)
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "    "))
            Dim proxy As System.Web.UI.ScriptManagerProxy = Me.__BuildControlScriptManagerProxy1()
            parser.AddParsedSubObject(proxy)
            parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(492725, 1975, True))
        End Sub

        ''' <summary>
        ''' Sets the master and a fixed title before registering the content builder.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As admin_dialog_selectadpostion_aspx)
            __ctrl.MasterPageFile = "../blank.Master"
            __ctrl.Title = "无标题页"
            Me.InitializeCulture()
            MyBase.AddContentTemplate("content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As System.Web.UI.IParserAccessor = __ctrl
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
        End Sub

        ''' <summary>
        ''' The resource pointer is set before building the tree because the content literal reads
        ''' from it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            MyBase.SetStringResourcePointer(admin_dialog_selectadpostion_aspx.__stringResource, 0)
            Me.__BuildControlTree(Me)
            MyBase.AddWrappedFileDependencies(admin_dialog_selectadpostion_aspx.__fileDependencies)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1088804217
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
