Namespace Tordevik.Control

    ''' <summary>The site's text box: ASP.NET's own, under the name the pages use.</summary>
    Public Class TextBox
        Inherits System.Web.UI.WebControls.TextBox
    End Class

End Namespace
