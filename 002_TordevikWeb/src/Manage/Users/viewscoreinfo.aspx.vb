' Declares the controls of the score view: two numbered sets of eight literals and a back button,
' with no logic beyond UserPage's. The class sits in Manage rather than Manage.Users, so its base
' is named through Users.
Namespace Manage

    ''' <summary>~/admin/Users/viewscoreinfo.aspx?userId=N: shows the user's scores.</summary>
    Public Class viewscoreinfo
        Inherits Users.UserPage

        Protected WithEvents Literal1 As Literal
        Protected WithEvents Literal2 As Literal
        Protected WithEvents Literal3 As Literal
        Protected WithEvents Literal4 As Literal
        Protected WithEvents Literal5 As Literal
        Protected WithEvents Literal6 As Literal
        Protected WithEvents Literal7 As Literal
        Protected WithEvents Literal8 As Literal
        Protected WithEvents LiteralScore1 As Literal
        Protected WithEvents LiteralScore2 As Literal
        Protected WithEvents LiteralScore3 As Literal
        Protected WithEvents LiteralScore4 As Literal
        Protected WithEvents LiteralScore5 As Literal
        Protected WithEvents LiteralScore6 As Literal
        Protected WithEvents LiteralScore7 As Literal
        Protected WithEvents LiteralScore8 As Literal
        Protected WithEvents bntBack As Button

    End Class

End Namespace
