' Declares the controls of the user-detail view, tied by ID to the page's markup: labels for
' personal, identity, education, avatar and signature details, and a back button. It adds no logic
' to UserPage.
Namespace Manage.Users

    ''' <summary>~/admin/Users/viewdetailinfo.aspx?userId=N: shows the user's details.</summary>
    Public Class viewdetailinfo
        Inherits UserPage

        ''' <summary>
        ''' Declared as a server-side table row rather than a label, so the whole row can be shown
        ''' or hidden through its Visible property.
        ''' </summary>
        Protected WithEvents IsSign As HtmlTableRow
        Protected WithEvents bntBack As Button
        Protected WithEvents lblAvatarHeight As Label
        Protected WithEvents lblAvatarUrl As Label
        Protected WithEvents lblAvatarWidth As Label
        Protected WithEvents lblBirthDate As Label
        Protected WithEvents lblCharacter As Label
        Protected WithEvents lblEducation As Label
        Protected WithEvents lblHobbies As Label
        Protected WithEvents lblIDCard As Label
        Protected WithEvents lblIDType As Label
        Protected WithEvents lblIntroduction As Label
        Protected WithEvents lblJob As Label
        Protected WithEvents lblLastSchool As Label
        Protected WithEvents lblNation As Label
        Protected WithEvents lblNativePlace As Label
        Protected WithEvents lblNickname As Label
        Protected WithEvents lblPoliticalParties As Label
        Protected WithEvents lblRealName As Label
        Protected WithEvents lblSex As Label
        Protected WithEvents lblSignStatus As Label
        Protected WithEvents lblSignatureHTML As Label

    End Class

End Namespace
