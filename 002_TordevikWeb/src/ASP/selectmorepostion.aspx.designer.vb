Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_dialog_selectmorepostion_aspx
    Inherits Global.Tordevik.Web.Manage.Dialog.selectmorepostion
    Implements Global.System.Web.SessionState.IRequiresSessionState, Global.System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Dialog/selectmorepostion.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies As String() = New String(1) {}
            dependencies(0) = "~/admin/Dialog/selectmorepostion.aspx"
            dependencies(1) = "~/admin/blank.Master"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global.System.Web.HttpApplication
        Get
            Return Me.Context.ApplicationInstance
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As Global.System.Web.UI.ServiceReference
        Dim reference As New Global.System.Web.UI.ServiceReference()
        reference.Path = "../service/adpostion.asmx"
        Return reference
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Global.System.Web.UI.ServiceReferenceCollection)
        Dim reference As Global.System.Web.UI.ServiceReference = Me.__BuildControl__control3()
        __ctrl.Add(reference)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManagerProxy1() As Global.System.Web.UI.ScriptManagerProxy
        Dim proxy As New Global.System.Web.UI.ScriptManagerProxy()
        ScriptManagerProxy1 = proxy
        proxy.TemplateControl = Me
        proxy.ID = "ScriptManagerProxy1"
        Me.__BuildControl__control2(proxy.Services)
        Return proxy
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlokButton() As Global.Tordevik.Control.Button
        Dim button As New Global.Tordevik.Control.Button()
        okButton = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "okButton"
        button.Text = "提 交"
        button.OnClientClick = "oks();"
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlcancelButton() As Global.Tordevik.Control.Button
        Dim button As New Global.Tordevik.Control.Button()
        cancelButton = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "cancelButton"
        button.Text = "取 消"
        button.OnClientClick = "cancel(); "
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "    "))
        Dim proxy As Global.System.Web.UI.ScriptManagerProxy = Me.__BuildControlScriptManagerProxy1()
        parser.AddParsedSubObject(proxy)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(507253, 2921, False))
        Dim okButtonControl As Global.Tordevik.Control.Button = Me.__BuildControlokButton()
        parser.AddParsedSubObject(okButtonControl)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                    "))
        Dim cancelButtonControl As Global.Tordevik.Control.Button = Me.__BuildControlcancelButton()
        parser.AddParsedSubObject(cancelButtonControl)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(510174, 422, True))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_dialog_selectmorepostion_aspx)
        __ctrl.Title = ""
        __ctrl.MasterPageFile = "../blank.Master"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("content", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1025018271
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
