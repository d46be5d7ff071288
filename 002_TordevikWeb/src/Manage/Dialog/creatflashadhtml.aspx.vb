Namespace Manage.Dialog

    ''' <summary>~/admin/Dialog/creatflashadhtml.aspx: the dialog that writes a Flash ad's HTML in the browser.</summary>
    Public Class creatflashadhtml
        Inherits Base

        Protected WithEvents Span2 As HtmlGenericControl
        Protected WithEvents okButton As Tordevik.Control.Button
        Protected WithEvents cancelButton As Tordevik.Control.Button

    End Class

End Namespace
