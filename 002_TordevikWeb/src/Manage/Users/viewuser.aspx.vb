' Declares every control of the single-user views in one page, tied by ID to the markup. It holds
' the labels of the base, contact and detail views, the IsSign row, the two sets of eight score
' literals, a validator summary and a button. It adds no logic to UserPage, so a label renamed on
' one of the smaller views must also be renamed here to stay matched.
Namespace Manage.Users

    ''' <summary>~/admin/Users/viewuser.aspx?userId=N: shows all of the user's record.</summary>
    Public Class viewuser
        Inherits UserPage

        ''' <summary>
        ''' The smaller views declare bntBack as a plain Button, while this page's button is Button1
        ''' of the Tordevik control type.
        ''' </summary>
        Protected WithEvents Button1 As Tordevik.Control.Button
        ''' <summary>
        ''' A table row, as on the detail view, so the whole row can be shown or hidden through
        ''' Visible.
        ''' </summary>
        Protected WithEvents IsSign As HtmlTableRow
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
        ''' <summary>
        ''' The labels of the base, contact and detail views, merged into one alphabetical run by
        ''' name.
        ''' </summary>
        Protected WithEvents lblAddress As Label
        Protected WithEvents lblAvatarHeight As Label
        Protected WithEvents lblAvatarUrl As Label
        Protected WithEvents lblAvatarWidth As Label
        Protected WithEvents lblBirthDate As Label
        Protected WithEvents lblCharacter As Label
        Protected WithEvents lblEducation As Label
        Protected WithEvents lblEmail As Label
        Protected WithEvents lblFax As Label
        Protected WithEvents lblHobbies As Label
        Protected WithEvents lblIDCard As Label
        Protected WithEvents lblIDType As Label
        Protected WithEvents lblIntroduction As Label
        Protected WithEvents lblIsApproved As Label
        Protected WithEvents lblJob As Label
        Protected WithEvents lblLastSchool As Label
        Protected WithEvents lblLocation As Label
        Protected WithEvents lblMSN As Label
        Protected WithEvents lblMobile As Label
        Protected WithEvents lblNation As Label
        Protected WithEvents lblNativePlace As Label
        Protected WithEvents lblNickname As Label
        Protected WithEvents lblPoliticalParties As Label
        Protected WithEvents lblPostNum As Label
        Protected WithEvents lblQQ As Label
        Protected WithEvents lblRealName As Label
        Protected WithEvents lblSex As Label
        Protected WithEvents lblSignStatus As Label
        Protected WithEvents lblSignatureHTML As Label
        Protected WithEvents lblSkype As Label
        Protected WithEvents lblTelphone As Label
        Protected WithEvents lblUserName As Label
        Protected WithEvents lblWebsite As Label
        Protected WithEvents lblYahooIM As Label
        ''' <summary>
        ''' The same validator summary type that the role page uses.
        ''' </summary>
        Protected WithEvents summary1 As Tordevik.Control.Validator.ValidatorSummary

    End Class

End Namespace
