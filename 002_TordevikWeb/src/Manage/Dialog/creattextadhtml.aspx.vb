Namespace Manage.Dialog

    ''' <summary>~/admin/Dialog/creattextadhtml.aspx: the dialog that writes a text ad's HTML in the browser.</summary>
    Public Class creattextadhtml
        Inherits Base

        Protected WithEvents Button1 As Tordevik.Control.Button
        Protected WithEvents Button2 As Tordevik.Control.Button

    End Class

End Namespace
