Namespace Manage.UserControl

    ''' <summary>Base of the desktop widgets that show figures: InitData fills them each time the widget loads.</summary>
    Public MustInherit Class Widget
        Inherits UserControlBase

        Public MustOverride Sub InitData()

        Protected Overrides Sub OnLoad(ByVal e As EventArgs)
            InitData()
            MyBase.OnLoad(e)
        End Sub

    End Class

End Namespace
