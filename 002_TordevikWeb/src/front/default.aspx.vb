''' <summary>~/default.aspx: the site's index template.</summary>
Partial Public Class _Default
    Inherits System.Web.UI.Page

    Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
        ' A Nothing file name picks the index template; names resolve only to text constants.
        writer.Write(FrontTemplate.Text(Me, Nothing, Function(name) Nothing))
    End Sub

End Class
