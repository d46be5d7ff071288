Namespace Manage.Dialog

    ''' <summary>~/admin/Dialog/creatpicadhtml.aspx: the dialog that writes a picture ad's HTML in the browser.</summary>
    Public Class creatpicadhtml
        Inherits Base

        Protected WithEvents Span1 As HtmlGenericControl
        Protected WithEvents Span2 As HtmlGenericControl
        Protected WithEvents Button1 As Tordevik.Control.Button
        Protected WithEvents Button2 As Tordevik.Control.Button

    End Class

End Namespace
