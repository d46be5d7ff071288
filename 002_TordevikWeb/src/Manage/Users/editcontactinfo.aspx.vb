' Declares one text box per contact column. UserPage fills each box from the column named after
' the txt prefix and saves exactly these columns, so a box named txt plus a column name adds that
' field.
Namespace Manage.Users

    ''' <summary>~/admin/Users/editcontactinfo.aspx?userId=N: edits the user's contact information.</summary>
    Public Class editcontactinfo
        Inherits UserPage

        Protected WithEvents btnBack As Button
        Protected WithEvents btnOk As Tordevik.Control.Button
        Protected WithEvents summary1 As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtAddress As TextBox
        Protected WithEvents txtFax As TextBox
        Protected WithEvents txtLocation As TextBox
        Protected WithEvents txtMSN As TextBox
        Protected WithEvents txtMobile As TextBox
        Protected WithEvents txtPostNum As TextBox
        Protected WithEvents txtQQ As TextBox
        Protected WithEvents txtSkype As TextBox
        Protected WithEvents txtTelphone As TextBox
        Protected WithEvents txtWebsite As TextBox
        Protected WithEvents txtYahooIM As TextBox

    End Class

End Namespace
