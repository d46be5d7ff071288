Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_dialog_selectcontentnamerule_aspx
    Inherits Global.Tordevik.Web.Manage.Dialog.selectcontentnamerule
    Implements Global.System.Web.SessionState.IRequiresSessionState, Global.System.Web.IHttpHandler

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/Dialog/selectcontentnamerule.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies As String() = New String(1) {}
            dependencies(0) = "~/admin/Dialog/selectcontentnamerule.aspx"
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
    Private Function __BuildControlButtonSubmit() As Global.Tordevik.Control.Button
        Dim button As New Global.Tordevik.Control.Button()
        ButtonSubmit = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "ButtonSubmit"
        button.Text = "提 交"
        button.EnableClientValidate = True
        button.OnClientClick = "javascript:ok($get('pathRule').value);"
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlButtonCancel() As Global.Tordevik.Control.Button
        Dim button As New Global.Tordevik.Control.Button()
        ButtonCancel = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "ButtonCancel"
        button.Text = "返 回"
        button.OnClientClick = "cancel();return false;"
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Global.System.Web.UI.Control)
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(494700, 2945, False))
        Dim submitButton As Global.Tordevik.Control.Button = Me.__BuildControlButtonSubmit()
        parser.AddParsedSubObject(submitButton)
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "            "))
        Dim cancelButton As Global.Tordevik.Control.Button = Me.__BuildControlButtonCancel()
        parser.AddParsedSubObject(cancelButton)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(497645, 880, True))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_dialog_selectcontentnamerule_aspx)
        __ctrl.MasterPageFile = "../blank.Master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("content", New Global.System.Web.UI.CompiledTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
        Dim parser As Global.System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf))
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
        Return 1011213113
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As Global.System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
