Namespace Manage.UserControls.Widgets.product

    ''' <summary>~/admin/UserControls/Widgets/product/widget.ascx: the product's name and version, and its copyright (the site assembly's attributes).</summary>
    Public Class widget
        Inherits Tordevik.Web.Manage.UserControl.Widget

        Protected WithEvents LabelEdition As Label
        Protected WithEvents LabelCopyRight As Label

        Public Overrides Sub InitData()
            Dim product As Reflection.Assembly = GetType(widget).Assembly
            LabelEdition.Text = Server.HtmlEncode(Reflection.CustomAttributeExtensions.GetCustomAttribute(Of Reflection.AssemblyProductAttribute)(product).Product & " " & product.GetName().Version.ToString())
            LabelCopyRight.Text = Server.HtmlEncode(Reflection.CustomAttributeExtensions.GetCustomAttribute(Of Reflection.AssemblyCopyrightAttribute)(product).Copyright)
        End Sub

    End Class

End Namespace
