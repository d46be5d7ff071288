Namespace Manage

    ''' <summary>~/admin/desktop.aspx: the desktop's widgets, each shown by a WidgetLoader.</summary>
    Public Class desktop
        Inherits Base

        Protected WithEvents ScriptManagerProxy1 As ScriptManagerProxy
        Protected WithEvents WidgetLoader1 As Tordevik.Control.WidgetLoader
        Protected WithEvents WidgetLoader2 As Tordevik.Control.WidgetLoader

    End Class

End Namespace
