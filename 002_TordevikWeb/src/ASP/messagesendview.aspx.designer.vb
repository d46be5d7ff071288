Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class admin_privatemessage_messagesendview_aspx
    Inherits Tordevik.Web.Manage.PrivateMessage.messagesendview
    Implements System.Web.SessionState.IRequiresSessionState, System.Web.IHttpHandler

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/PrivateMessage/messagesendview.aspx"
        If Not __initialized Then
            __stringResource = MyBase.ReadStringResource()
            Dim dependencies(3) As String
            dependencies(0) = "~/admin/PrivateMessage/messagesendview.aspx"
            dependencies(1) = "~/admin/form.master"
            dependencies(2) = "~/admin/main.Master"
            dependencies(3) = "~/admin/UserControls/foot.ascx"
            __fileDependencies = MyBase.GetWrappedFileDependencies(dependencies)
            __initialized = True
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

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    首页 &gt;<a href=""messagesendlist.aspx"">发件箱</a>&gt;阅读短消息" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlliteralSendTo() As Literal
        Dim lit As New Literal()
        literalSendTo = lit
        lit.TemplateControl = Me
        lit.ID = "literalSendTo"
        Return lit
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlliteralSubject() As Literal
        Dim lit As New Literal()
        literalSubject = lit
        lit.TemplateControl = Me
        lit.ID = "literalSubject"
        Return lit
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlliteralContent() As Literal
        Dim lit As New Literal()
        literalContent = lit
        lit.TemplateControl = Me
        lit.ID = "literalContent"
        Return lit
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnDel() As Tordevik.Control.Button
        Dim btn As New Tordevik.Control.Button()
        btnDel = btn
        btn.TemplateControl = Me
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "btnDel"
        btn.EnableClientValidate = True
        btn.Text = "删 除"
        RemoveHandler btn.Click, AddressOf btnDel_Click
        AddHandler btn.Click, AddressOf btnDel_Click
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnBack() As Tordevik.Control.Button
        Dim btn As New Tordevik.Control.Button()
        btnBack = btn
        btn.TemplateControl = Me
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "btnBack"
        btn.EnableClientValidate = False
        btn.Text = "返 回"
        RemoveHandler btn.Click, AddressOf btnBack_Click
        AddHandler btn.Click, AddressOf btnBack_Click
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlsumSiteSetting() As Tordevik.Control.Validator.ValidatorSummary
        Dim summary As New Tordevik.Control.Validator.ValidatorSummary()
        sumSiteSetting = summary
        summary.TemplateControl = Me
        summary.ApplyStyleSheetSkin(Me)
        summary.ID = "sumSiteSetting"
        Return summary
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(156681, 293, False))
        Dim sendTo As Literal = __BuildControlliteralSendTo()
        parser.AddParsedSubObject(sendTo)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td class=""textright"" width=""7%"">" & vbCrLf & "                    主题" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        Dim subject As Literal = __BuildControlliteralSubject()
        parser.AddParsedSubObject(subject)
        parser.AddParsedSubObject(MyBase.CreateResourceBasedLiteralControl(156974, 278, False))
        Dim content As Literal = __BuildControlliteralContent()
        parser.AddParsedSubObject(content)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & "        <div class=""submitWrap"">" & vbCrLf & "            "))
        Dim deleteButton As Tordevik.Control.Button = __BuildControlbtnDel()
        parser.AddParsedSubObject(deleteButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim backButton As Tordevik.Control.Button = __BuildControlbtnBack()
        parser.AddParsedSubObject(backButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
        Dim summary As Tordevik.Control.Validator.ValidatorSummary = __BuildControlsumSiteSetting()
        parser.AddParsedSubObject(summary)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_privatemessage_messagesendview_aspx)
        __ctrl.MasterPageFile = "../form.master"
        __ctrl.Title = "无标题页"
        Me.InitializeCulture()
        MyBase.AddContentTemplate("navigator", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        MyBase.AddContentTemplate("content", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        MyBase.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        MyBase.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1651612530
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub

End Class
End Namespace
