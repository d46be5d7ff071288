Namespace Manage.Widget

    ''' <summary>~/admin/Widget/config.aspx?name=NAME: the settings of the desktop widget NAME (its folder), edited by the widget's own config.ascx.</summary>
    Public Class config
        Inherits Base

        Protected WithEvents LiteralWidgetName As Literal
        Protected WithEvents placeHolder As PlaceHolder

        Private Sub config_Init(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Init
            Dim name As String = Request.QueryString("name")
            Dim settings As DataRow = New Tordevik.DAL.WidgetBll().GetWidget(name)
            If settings Is Nothing Then Return
            LiteralWidgetName.Text = Server.HtmlEncode(settings("Title"))
            placeHolder.Controls.Add(LoadControl("~/admin/UserControls/Widgets/" & name & "/config.ascx"))
        End Sub

    End Class

End Namespace
