' Creates or edits a survey with one form. The role list is bound on every first view, and when
' surveyId is set the stored survey fills the other fields. Save gathers the fields into a
' dictionary of column names and values and passes it to SaveSurvey with SurveyId, where 0 means a
' new survey. surveyedit has no members of its own, so both pages run this code.
Namespace Manage.Survey

    ''' <summary>~/admin/Survey/surveyadd.aspx: a new survey; surveyedit.aspx?surveyId=N edits survey N with the same form.
    ''' In the yes/no lists "0" is yes.</summary>
    Public Class surveyadd
        Inherits Base

        Protected WithEvents ValidatorContainer1, ValidatorContainer2, ValidatorContainer3, ValidatorContainer4, ValidatorContainer5,
            ValidatorContainer6, ValidatorContainer7, ValidatorContainer8, ValidatorContainer9 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack, btnOk As Tordevik.Control.Button
        Protected WithEvents rbIsEnable, rdIsAllowViewStatistics, rdIsCheckCode, rdIsRequireLogin As RadioButtonList
        Protected WithEvents roleList As CheckBoxList
        Protected WithEvents summary1 As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtBeginTime, txtDescrible, txtEntTime, txtFormFaultSchema, txtFormSucessSchema, txtIpRepeatNum,
            txtIpRepeatTimes, txtLockIp, txtResultTemplate, txtSurveyTitle, txtTemplate As TextBox
        Protected WithEvents txtBeginTimeTip, txtEntTimeTip, txtFormFaultSchemaTip, txtFormSucessSchemaTip, txtIpRepeatNumTip,
            txtIpRepeatTimesTip, txtResultTemplateTip, txtSurveyTitleTip, txtTemplateTip As HtmlGenericControl

        ''' <summary>The survey edited: query string surveyId, 0 for a new one.</summary>
        Private ReadOnly Property SurveyId As Integer
            Get
                ' Read on every access, so a postback keeps the same id without view state.
                Return GetInt("surveyId", 0)
            End Get
        End Property

        Private Sub surveyadd_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            ' Bound before the early return so that a new survey also lists the roles, and before
            ' the selection loop below, which needs the items.
            roleList.DataSource = New Tordevik.MembershipModule.BLL.Roles().GetRoles()
            roleList.DataTextField = "RoleName"
            roleList.DataValueField = "RoleId"
            roleList.DataBind()
            If SurveyId = 0 Then Return
            Dim survey As DataRow = New Tordevik.DAL.SurveyBll().GetSurvey(SurveyId)
            If survey Is Nothing Then
                ShowMessage("修改问卷调查", "该问卷调查不存在。", "surveylist.aspx")
                Return
            End If
            txtSurveyTitle.Text = survey("SurveyTitle")
            ' Shown in a year-first 24-hour form that DateTime.TryParse reads back on save.
            txtBeginTime.Text = CDate(survey("BeginTime")).ToString("yyyy-MM-dd HH:mm:ss")
            txtEntTime.Text = CDate(survey("EndTime")).ToString("yyyy-MM-dd HH:mm:ss")
            txtTemplate.Text = survey("Template").ToString()
            txtResultTemplate.Text = survey("ResultTemplate").ToString()
            txtFormSucessSchema.Text = survey("FormSucessSchema").ToString()
            txtFormFaultSchema.Text = survey("FormFaultSchema").ToString()
            txtIpRepeatNum.Text = survey("IpRepeatNum").ToString()
            txtIpRepeatTimes.Text = survey("IpRepeatTimes").ToString()
            txtLockIp.Text = survey("LockIp").ToString()
            txtDescrible.Text = survey("Description").ToString()
            rbIsEnable.SelectedValue = YesNo(survey("IsEnable"))
            rdIsRequireLogin.SelectedValue = YesNo(survey("IsRequireLogin"))
            rdIsCheckCode.SelectedValue = YesNo(survey("IsCheckCode"))
            rdIsAllowViewStatistics.SelectedValue = YesNo(survey("IsAllowViewStatistics"))
            ' Roles are stored as comma-joined ids; for example, "2,5" selects the roles with
            ' values 2 and 5, and Contains compares whole strings, so "12" does not select role 2.
            Dim roles As String() = survey("Roles").ToString().Split(","c)
            For Each item As ListItem In roleList.Items
                item.Selected = roles.Contains(item.Value)
            Next
        End Sub

        Private Shared Function YesNo(ByVal value As Object) As String
            ' True maps to "0", the lists' yes, and False to "1".
            Return If(CBool(value), "0", "1")
        End Function

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            Dim beginTime, endTime As DateTime
            ' If either date fails to parse, a message is shown and nothing is saved.
            If Not DateTime.TryParse(txtBeginTime.Text, beginTime) OrElse Not DateTime.TryParse(txtEntTime.Text, endTime) Then
                ShowMessage("问卷调查", "开始日期或结束日期不是日期。", "surveylist.aspx")
                Return
            End If
            ' Each yes/no is true when "0" is selected, matching YesNo; IpRepeatNum and
            ' IpRepeatTimes go through Val, so non-numeric text is saved as 0.
            Call New Tordevik.DAL.SurveyBll().SaveSurvey(SurveyId, New Dictionary(Of String, Object) From {
                {"SurveyTitle", txtSurveyTitle.Text}, {"Description", txtDescrible.Text}, {"BeginTime", beginTime}, {"EndTime", endTime},
                {"Template", txtTemplate.Text}, {"ResultTemplate", txtResultTemplate.Text},
                {"FormSucessSchema", txtFormSucessSchema.Text}, {"FormFaultSchema", txtFormFaultSchema.Text},
                {"IsEnable", rbIsEnable.SelectedValue = "0"}, {"IpRepeatNum", CInt(Val(txtIpRepeatNum.Text))}, {"IpRepeatTimes", CInt(Val(txtIpRepeatTimes.Text))},
                {"LockIp", txtLockIp.Text}, {"IsRequireLogin", rdIsRequireLogin.SelectedValue = "0"},
                {"Roles", String.Join(",", roleList.Items.Cast(Of ListItem)().Where(Function(i) i.Selected).Select(Function(i) i.Value))},
                {"IsCheckCode", rdIsCheckCode.SelectedValue = "0"}, {"IsAllowViewStatistics", rdIsAllowViewStatistics.SelectedValue = "0"}})
            ' A successful save returns to the list with no message, unlike the date error path.
            Response.Redirect("surveylist.aspx")
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("surveylist.aspx")
        End Sub

    End Class

    ''' <summary>~/admin/Survey/surveyedit.aspx?surveyId=N: the form of <see cref="surveyadd"/> on survey N.</summary>
    Public Class surveyedit
        Inherits surveyadd
    End Class

End Namespace
