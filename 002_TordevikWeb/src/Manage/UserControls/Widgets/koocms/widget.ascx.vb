Namespace Manage.UserControls.Widgets.koocms

    ''' <summary>A desktop widget of markup alone.</summary>
    Public Class widget
        Inherits UserControlBase
    End Class

End Namespace
