Namespace Manage.Dialog

    ''' <summary>~/admin/Dialog/selectscore.aspx?userId=N: the scoring of ~/admin/Users/addminusscore.aspx in a dialog.</summary>
    Public Class score
        Inherits Users.addminusscore

        Protected WithEvents cancelButton As Tordevik.Control.Button

    End Class

End Namespace
