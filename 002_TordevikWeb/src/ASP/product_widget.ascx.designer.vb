Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
Public Class admin_usercontrols_widgets_product_widget_ascx
    Inherits Global.Tordevik.Web.Manage.UserControls.Widgets.product.widget

    Private Shared __initialized As Boolean

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.AppRelativeVirtualPath = "~/admin/UserControls/Widgets/product/widget.ascx"
        If Not __initialized Then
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
    Private Function __BuildControlLabelEdition() As System.Web.UI.WebControls.Label
        Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        LabelEdition = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelEdition"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlLabelCopyRight() As System.Web.UI.WebControls.Label
        Dim ctrl As System.Web.UI.WebControls.Label = New System.Web.UI.WebControls.Label()
        LabelCopyRight = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "LabelCopyRight"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_usercontrols_widgets_product_widget_ascx)
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "<table cellpadding=""0"" cellspacing=""0"" width=""100%"" border=""0"" class=""tab1"">" & vbCrLf &
            "    <tr>" & vbCrLf &
            "       " & vbCrLf &
            "        <td>" & vbCrLf &
            "            "))
        Dim editionLabel As System.Web.UI.WebControls.Label = Me.__BuildControlLabelEdition()
        parser.AddParsedSubObject(editionLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "         " & vbCrLf &
            "            <br />" & vbCrLf &
            "             "))
        Dim copyRightLabel As System.Web.UI.WebControls.Label = Me.__BuildControlLabelCopyRight()
        parser.AddParsedSubObject(copyRightLabel)
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "        </td> " & vbCrLf &
            "    </tr> " & vbCrLf &
            "</table>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.__BuildControlTree(Me)
    End Sub
End Class
End Namespace
