Namespace Tordevik.Control

    ''' <summary>The site's grid: ASP.NET's own, under the name the pages use.</summary>
    Public Class GridView
        Inherits System.Web.UI.WebControls.GridView
    End Class

End Namespace
