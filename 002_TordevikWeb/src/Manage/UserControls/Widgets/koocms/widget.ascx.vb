Namespace Manage.UserControls.Widgets.koocms

    ''' <summary>~/admin/UserControls/Widgets/koocms/widget.ascx: a desktop widget of markup alone.</summary>
    Public Class widget
        Inherits UserControlBase
    End Class

End Namespace
