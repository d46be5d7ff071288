Option Strict On
Option Explicit On

Imports Tordevik.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Global.ASP
Public Class admin_usercontrols_widgets_privatemessage_widget_ascx
    Inherits Tordevik.Web.Manage.UserControls.Widgets.PrivateMessage.widget

    Private Shared __initialized As Boolean

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/UserControls/Widgets/PrivateMessage/widget.ascx"
        If Not __initialized Then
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
    Private Function __BuildControlHyperLinkDraftBox() As HyperLink
        Dim ctrl As New HyperLink()
        HyperLinkDraftBox = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "HyperLinkDraftBox"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlLabel1() As Label
        Dim ctrl As New Label()
        Label1 = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "Label1"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkRead() As HyperLink
        Dim ctrl As New HyperLink()
        HyperLinkRead = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "HyperLinkRead"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkNotRead() As HyperLink
        Dim ctrl As New HyperLink()
        HyperLinkNotRead = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "HyperLinkNotRead"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHyperLinkOutBox() As HyperLink
        Dim ctrl As New HyperLink()
        HyperLinkOutBox = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "HyperLinkOutBox"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal target As admin_usercontrols_widgets_privatemessage_widget_ascx)
        Dim parser As IParserAccessor = target
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<table cellpadding=""0"" cellspacing=""0"" width=""100%"" border=""0"" class=""tab1"">" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""textright"" style=""width: 100px"">" & vbCrLf & "            草稿箱" & vbCrLf & "        </td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
        Dim draftBox As HyperLink = __BuildControlHyperLinkDraftBox()
        parser.AddParsedSubObject(draftBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""textright"" style=""width: 100px"">" & vbCrLf & "            收件箱" & vbCrLf & "        </td>" & vbCrLf & "        <td>" & vbCrLf & "            共"))
        Dim totalLabel As Label = __BuildControlLabel1()
        parser.AddParsedSubObject(totalLabel)
        parser.AddParsedSubObject(New LiteralControl("条," & vbCrLf & "            "))
        Dim readLink As HyperLink = __BuildControlHyperLinkRead()
        parser.AddParsedSubObject(readLink)
        parser.AddParsedSubObject(New LiteralControl("已读 ,"))
        Dim notReadLink As HyperLink = __BuildControlHyperLinkNotRead()
        parser.AddParsedSubObject(notReadLink)
        parser.AddParsedSubObject(New LiteralControl("未读" & vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "    <tr>" & vbCrLf & "        <td class=""textright"" style=""width: 100px"">" & vbCrLf & "            发件箱" & vbCrLf & "        </td>" & vbCrLf & "        <td>" & vbCrLf & "            "))
        Dim outBox As HyperLink = __BuildControlHyperLinkOutBox()
        parser.AddParsedSubObject(outBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </td>" & vbCrLf & "    </tr>" & vbCrLf & "</table>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
    End Sub
End Class
End Namespace
