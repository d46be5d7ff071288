Namespace Manage.Menu

    ''' <summary>~/admin/Menu/move_user.aspx: as the admin menu's move page (<see cref="Tordevik.Web.SM.MoveMenu"/>), for the front menu.</summary>
    Public Class move_user
        Inherits Tordevik.Web.SM.MoveMenu

        Protected WithEvents hidForm As HiddenField
        Protected WithEvents hidTo As HiddenField
        Protected WithEvents txtForm As HiddenField
        Protected WithEvents txtTo As HiddenField

        Protected Overrides ReadOnly Property IsAdminModule As Boolean
            Get
                Return False
            End Get
        End Property

    End Class

End Namespace
