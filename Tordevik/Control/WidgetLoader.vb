Namespace Tordevik.Control

    ''' <summary>
    ''' A widget of the admin desktop: loads the user control at <see cref="Path"/> (relative to the page).
    ''' A widget with settings (named by its folder in tordevik_Widgets) shows under its title with a link
    ''' to its settings page, Widget/config.aspx, and shows its title alone while it is minimized.
    ''' </summary>
    Public Class WidgetLoader
        Inherits System.Web.UI.WebControls.WebControl

        Private Const Minimized As Integer = 2

        Public Property Path As String

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Div)
        End Sub

        Protected Overrides Sub OnInit(ByVal e As EventArgs)
            MyBase.OnInit(e)
            Controls.Add(TemplateControl.LoadControl(Path))
        End Sub

        Protected Overrides Sub RenderContents(ByVal writer As HtmlTextWriter)
            Dim name As String = IO.Path.GetFileName(IO.Path.GetDirectoryName(Path))
            Dim settings As DataRow = New DAL.WidgetBll().GetWidget(name)
            If settings IsNot Nothing Then
                writer.Write("<div class=""widget_title"">{0} <a href=""{1}"">设置</a></div>", HttpUtility.HtmlEncode(settings("Title")),
                    HttpUtility.HtmlAttributeEncode(TemplateControl.ResolveUrl("Widget/config.aspx?name=" & HttpUtility.UrlEncode(name))))
                If CInt(settings("DisplayMode")) = Minimized Then Return
            End If
            MyBase.RenderContents(writer)
        End Sub

    End Class

End Namespace
