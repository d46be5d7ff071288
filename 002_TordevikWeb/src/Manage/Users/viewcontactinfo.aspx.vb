' Declares the contact view's controls, which ASP.NET ties to the markup tags with the same IDs:
' labels for postal, phone, web and instant-messaging details, and a back button. The class adds
' no logic to what it inherits from UserPage.
Namespace Manage.Users

    ''' <summary>~/admin/Users/viewcontactinfo.aspx?userId=N: shows the user's contact information.</summary>
    Public Class viewcontactinfo
        Inherits UserPage

        Protected WithEvents bntBack As Button
        Protected WithEvents lblAddress As Label
        Protected WithEvents lblFax As Label
        Protected WithEvents lblLocation As Label
        Protected WithEvents lblMSN As Label
        Protected WithEvents lblMobile As Label
        Protected WithEvents lblPostNum As Label
        Protected WithEvents lblQQ As Label
        Protected WithEvents lblSkype As Label
        Protected WithEvents lblTelphone As Label
        Protected WithEvents lblWebsite As Label
        Protected WithEvents lblYahooIM As Label

    End Class

End Namespace
