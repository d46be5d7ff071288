' Edits the registration and login rules stored under the "registersetting." prefix through
' SettingsForm. On the first request the Load handler fills the allowed-fields list from
' ProfileFields and only then calls LoadSettings, because the saved comma list can only tick items
' that already exist. On a postback neither step runs. The list's items come back from view state,
' so SaveSettings can read which ones are ticked.
Namespace Manage.Settings

    ''' <summary>~/admin/Settings/registersetting.aspx: the rules of registration and sign-in on the front site, and the mails it sends.</summary>
    Public Class registersetting
        Inherits SettingsForm

        ''' <summary>
        ''' Stored as the comma-joined values from ProfileFields' second column, for example
        ''' "RealName,Mobile".
        ''' </summary>
        Protected WithEvents CheckBoxListAllowFields As CheckBoxList
        Protected WithEvents Div1 As HtmlGenericControl
        Protected WithEvents Div2 As HtmlGenericControl
        ''' <summary>
        ''' RadioButtonLists are stored and restored by SelectedValue, so the markup's item values
        ''' are the stored data.
        ''' </summary>
        Protected WithEvents RadioButtonListAllowLogin As RadioButtonList
        Protected WithEvents RadioButtonListAllowRegister As RadioButtonList
        Protected WithEvents TextBoxForgetPaswordBody As Tordevik.Control.TextBox
        Protected WithEvents TextBoxForgetPaswordTitle As Tordevik.Control.TextBox
        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer15 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer3 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer4 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer5 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents btnSave As Tordevik.Control.Button
        ''' <summary>
        ''' Each CheckBox below is stored as "True" or "False".
        ''' </summary>
        Protected WithEvents chkActiveEmail As CheckBox
        Protected WithEvents chkEnableAsking As CheckBox
        Protected WithEvents chkReEmail As CheckBox
        Protected WithEvents chkRequireCodeWhenLogin As CheckBox
        Protected WithEvents chkRequireCodeWhenRegister As CheckBox
        Protected WithEvents drpPasswordFormat As DropDownList
        Protected WithEvents drpPasswordType As DropDownList
        Protected WithEvents sumSiteSetting As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtAgreement As Tordevik.Control.TextBox
        Protected WithEvents txtEmailContent As Tordevik.Control.TextBox
        Protected WithEvents txtEmailTitle As Tordevik.Control.TextBox
        Protected WithEvents txtFailedCountMinutes As Tordevik.Control.TextBox
        Protected WithEvents txtFailedCountMinutesTip As HtmlGenericControl
        Protected WithEvents txtMaxAsking As Tordevik.Control.TextBox
        Protected WithEvents txtMaxAskingTip As HtmlGenericControl
        Protected WithEvents txtMaxFailedPasswordCount As Tordevik.Control.TextBox
        Protected WithEvents txtMaxFailedPasswordCountTip As HtmlGenericControl
        Protected WithEvents txtPasswordLenth As Tordevik.Control.TextBox
        Protected WithEvents txtPasswordLenthTip As HtmlGenericControl
        Protected WithEvents txtPort As Tordevik.Control.TextBox
        Protected WithEvents txtPortTip As HtmlGenericControl

        ''' <summary>The profile fields (columns of tordevik_Users) that registration may ask for.</summary>
        Friend Shared ReadOnly ProfileFields(,) As String = {{"真实姓名", "RealName"}, {"昵称", "Nickname"}, {"性别", "Sex"}, {"出生日期", "BirthDate"},
            {"电话", "Telphone"}, {"手机", "Mobile"}, {"地址", "Address"}, {"QQ", "QQ"}, {"MSN", "MSN"}, {"个人主页", "Website"}}

        ''' <summary>
        ''' Every key comes from a control ID in this list. A control missing from it is neither
        ''' loaded nor saved.
        ''' </summary>
        Private Function Fields() As WebControl()
            Return {RadioButtonListAllowRegister, RadioButtonListAllowLogin, CheckBoxListAllowFields, txtPort, txtFailedCountMinutes, txtMaxFailedPasswordCount, txtMaxAsking,
                    chkReEmail, chkActiveEmail, chkRequireCodeWhenRegister, chkRequireCodeWhenLogin, chkEnableAsking, txtPasswordLenth, drpPasswordType, drpPasswordFormat,
                    txtAgreement, txtEmailTitle, txtEmailContent, TextBoxForgetPaswordTitle, TextBoxForgetPaswordBody}
        End Function

        Private Sub registersetting_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            ' GetUpperBound(0) is the last row index. With ten rows, i runs from 0 to 9.
            For i As Integer = 0 To ProfileFields.GetUpperBound(0)
                ' Column 0 is the text shown to the user. Column 1 is the value saved, so changing
                ' a column-1 entry orphans any saved selection of it.
                CheckBoxListAllowFields.Items.Add(New ListItem(ProfileFields(i, 0), ProfileFields(i, 1)))
            Next
            ' Must follow the loop above, or the saved selection has no items to tick.
            LoadSettings("registersetting", Fields())
        End Sub

        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            ' Uses the same prefix and list as loading, so each saved key matches one read on the
            ' next visit.
            SaveSettings("registersetting", Fields())
            ShowMessage("注册参数设置", "设置已保存。", "registersetting.aspx")
        End Sub

    End Class

End Namespace
