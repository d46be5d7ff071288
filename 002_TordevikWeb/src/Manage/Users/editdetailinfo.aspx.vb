' Declares the detail controls that UserPage loads and saves by column name, including lists for
' sex, sign status and ID type.
Namespace Manage.Users

    ''' <summary>~/admin/Users/editdetailinfo.aspx?userId=N: edits the user's details (name, sex, papers, avatar, signature).</summary>
    Public Class editdetailinfo
        Inherits UserPage

        Protected WithEvents btnBack As Button
        Protected WithEvents btnOk As Tordevik.Control.Button
        ''' <summary>
        ''' The selection is made by the stored value. The 身份证-style names in UserPage's Names apply
        ''' to labels only.
        ''' </summary>
        Protected WithEvents dplIDType As DropDownList
        ''' <summary>
        ''' Declaring dplPic makes UserPage_Load fill it with the avatar addresses.
        ''' </summary>
        Protected WithEvents dplPic As DropDownList
        Protected WithEvents rblSex As RadioButtonList
        ''' <summary>
        ''' Saved as a whole number from the selected value, like rblSex and dplIDType, unless the
        ''' column is a string.
        ''' </summary>
        Protected WithEvents rblSignStatus As RadioButtonList
        Protected WithEvents summary1 As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtAvatarHeight As TextBox
        Protected WithEvents txtAvatarUrl As TextBox
        Protected WithEvents txtAvatarWidth As TextBox
        Protected WithEvents txtBirthDate As TextBox
        Protected WithEvents txtCharacter As TextBox
        Protected WithEvents txtEducation As TextBox
        Protected WithEvents txtHobbies As TextBox
        Protected WithEvents txtIDCard As TextBox
        Protected WithEvents txtIntroduction As TextBox
        Protected WithEvents txtJob As TextBox
        Protected WithEvents txtLastSchool As TextBox
        Protected WithEvents txtNation As TextBox
        Protected WithEvents txtNativePlace As TextBox
        Protected WithEvents txtNickname As TextBox
        Protected WithEvents txtPoliticalParties As TextBox
        Protected WithEvents txtRealName As TextBox
        Protected WithEvents txtSignature As TextBox

    End Class

End Namespace
