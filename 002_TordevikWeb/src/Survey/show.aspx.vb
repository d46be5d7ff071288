' Serves a survey as a page that it writes itself. Load decides an outcome, and Render writes
' either that message or the form. Render reloads the survey from the same query id, so outcome is
' the only state passed between the two. A POST goes through Refusal, and when nothing refuses it,
' SaveAnswer stores the Answers with the caller's IP and user name. FormHtml is Friend Shared and
' takes a folder url, so it builds the form without a page instance.
Namespace Survey

    ''' <summary>~/Survey/show.aspx?id=N: a visitor answers survey N. The survey is open from its begin to its end
    ''' time while enabled; it may ask for a sign-in (and a role), the code drawn by ~/admin/antibot.ashx, refuse
    ''' the IPs of LockIp (a line or comma each) and take at most IpRepeatNum answers from an IP within
    ''' IpRepeatTimes minutes (0: no limit; 0 minutes: ever).</summary>
    Public Class show
        Inherits Base

        ''' <summary>What the page says instead of the form, when it says something.</summary>
        Private outcome As String

        ''' <summary>
        ''' The checks run in order: missing or disabled, then outside the time window, then POST; a
        ''' GET inside the window leaves outcome Nothing, so Render draws the form.
        ''' </summary>
        Private Sub show_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Dim survey As DataRow = GetSurvey()
            If survey Is Nothing OrElse Not CBool(survey("IsEnable")) Then
                outcome = "该问卷调查不存在。"
            ElseIf Date.Now < CDate(survey("BeginTime")) OrElse Date.Now > CDate(survey("EndTime")) Then
                outcome = "该问卷调查不在调查时间内。"
            ElseIf Request.HttpMethod = "POST" Then
                Dim reason As String = Refusal(survey)
                If reason Is Nothing Then
                    Dim user As Tordevik.MembershipModule.Entity.UserInfo = New Tordevik.MembershipModule.BLL.Users().GetCurrentUser()
                    ' An anonymous visitor is saved with an empty user name.
                    Call New Tordevik.DAL.SurveyBll().SaveAnswer(CInt(survey("SurveyId")), Request.UserHostAddress, If(user Is Nothing, "", user.UserName), Answers(survey))
                    ' Render HTML-encodes outcome, so markup in FormSucessSchema appears as text.
                    outcome = survey("FormSucessSchema").ToString()
                Else
                    ' The refusal reason goes before the survey's fault text, separated by a
                    ' space.
                    outcome = reason & " " & survey("FormFaultSchema").ToString()
                End If
            End If
        End Sub

        ''' <summary>Why the answer posted is refused, or Nothing.</summary>
        Private Function Refusal(ByVal survey As DataRow) As String
            Dim user As Tordevik.MembershipModule.Entity.UserInfo = New Tordevik.MembershipModule.BLL.Users().GetCurrentUser()
            ' Roles is a comma list of role ids with empty entries dropped; when it is empty, any
            ' signed-in user passes the role check.
            Dim roles As String() = survey("Roles").ToString().Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
            If CBool(survey("IsRequireLogin")) AndAlso user Is Nothing Then Return "请先登录。"
            ' The role check only applies together with IsRequireLogin, where the line above has
            ' ensured user is not Nothing; a match is by text, e.g. Roles "3,7" and a user in role
            ' 7 passes.
            If CBool(survey("IsRequireLogin")) AndAlso roles.Length > 0 AndAlso
                Not New Tordevik.MembershipModule.BLL.Roles().GetRoleIdsForUser(user.UserId).Any(Function(id) roles.Contains(id.ToString())) Then Return "您所在的用户组不能参与此调查。"
            If CBool(survey("IsCheckCode")) Then
                ' The code is removed before it is compared, so each drawn image serves one post,
                ' right or wrong; a missing field or session code refuses.
                Dim code As String = TryCast(Session(Manage.antibot.SessionKey), String)
                Session.Remove(Manage.antibot.SessionKey)
                If code Is Nothing OrElse Not String.Equals(Request.Form("code"), code, StringComparison.OrdinalIgnoreCase) Then Return "验证码不正确。"
            End If
            ' LockIp entries may be separated by commas or line breaks; each is trimmed and must
            ' equal the caller's address exactly.
            If survey("LockIp").ToString().Split(New Char() {","c, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries).Any(Function(ip) ip.Trim() = Request.UserHostAddress) Then Return "您的IP不能参与此调查。"
            Dim minutes As Integer = CInt(survey("IpRepeatTimes"))
            ' With IpRepeatNum 3 and IpRepeatTimes 60, a fourth answer from one IP within the past
            ' hour is refused; IpRepeatTimes 0 counts from Date.MinValue, and IpRepeatNum 0 skips
            ' the count.
            If CInt(survey("IpRepeatNum")) > 0 AndAlso New Tordevik.DAL.SurveyBll().CountAnswersFromIp(CInt(survey("SurveyId")), Request.UserHostAddress,
                If(minutes > 0, Date.Now.AddMinutes(-minutes), Date.MinValue)) >= CInt(survey("IpRepeatNum")) Then Return "您的IP投票次数已满。"
            Return Nothing
        End Function

        ''' <summary>The answers posted: field q{QuestionId} of each question, a value an option chosen.</summary>
        Private Function Answers(ByVal survey As DataRow) As List(Of KeyValuePair(Of Integer, String))
            Dim result As New List(Of KeyValuePair(Of Integer, String))
            For Each question As DataRow In Questions(survey)
                ' GetValues returns every value posted under the name, so a checklist yields one
                ' pair per ticked box.
                Dim values As String() = Request.Form.GetValues("q" & question("QuestionId").ToString())
                ' Unposted questions and whitespace-only values are skipped; kept values are
                ' stored untrimmed, as posted.
                If values Is Nothing Then Continue For
                For Each value As String In values.Where(Function(v) v.Trim() <> "")
                    result.Add(New KeyValuePair(Of Integer, String)(CInt(question("QuestionId")), value))
                Next
            Next
            Return result
        End Function

        Private Shared Function Questions(ByVal survey As DataRow) As IEnumerable(Of DataRow)
            ' Only enabled questions are drawn and read back, so a question disabled after the
            ' form was drawn loses its posted answers.
            Return New Tordevik.DAL.SurveyBll().GetQuestions(CInt(survey("SurveyId"))).Rows.Cast(Of DataRow)().Where(Function(q) CBool(q("IsEnable")))
        End Function

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
            ' When outcome is Nothing, Load has found this survey enabled and in time, so survey
            ' is not Nothing in the Else branch.
            Dim survey As DataRow = GetSurvey()
            If outcome IsNot Nothing Then
                WritePage(writer, If(survey Is Nothing, "问卷调查", survey("SurveyTitle").ToString()), "<p>" & Server.HtmlEncode(outcome) & "</p>")
            Else
                WritePage(writer, survey("SurveyTitle").ToString(), FormHtml(survey, ""))
            End If
        End Sub

        ''' <summary>The survey's form, its links relative to <paramref name="folderUrl"/> (the Survey folder's url, "" from within it).</summary>
        Friend Shared Function FormHtml(ByVal survey As DataRow, ByVal folderUrl As String) As String
            ' The form always posts to show.aspx with the survey id, so answers reach show_Load.
            Dim html As New StringBuilder("<p>" & HttpUtility.HtmlEncode(survey("Description").ToString()) & "</p>" & vbCrLf & "<form method=""post"" action=""" & folderUrl & "show.aspx?id=" & survey("SurveyId").ToString() & """>" & vbCrLf)
            For Each question As DataRow In Questions(survey)
                ' Answers reads this same name back, e.g. question 12 posts as q12.
                Dim name As String = "q" & question("QuestionId").ToString()
                html.Append("<fieldset><legend>" & HttpUtility.HtmlEncode(question("QuestionTitle").ToString()) & "</legend>" & vbCrLf)
                Select Case question("QuestionType").ToString()
                    Case "singleText"
                        ' Width and Height are pixel sizes; 0 or less leaves the browser's size,
                        ' e.g. Width 200 gives style="width:200px".
                        html.Append("<input type=""text"" name=""" & name & """" & If(CInt(question("Width")) > 0, " style=""width:" & question("Width").ToString() & "px""", "") & " />")
                    Case "multiText"
                        html.Append("<textarea name=""" & name & """ style=""" & If(CInt(question("Width")) > 0, "width:" & question("Width").ToString() & "px;", "") &
                            If(CInt(question("Height")) > 0, "height:" & question("Height").ToString() & "px", "") & """></textarea>")
                    Case Else
                        ' Every other type lists its options: checklist as checkboxes sharing the
                        ' name, all others as radio buttons; Direction 1 puts each option on its
                        ' own line.
                        Dim inputType As String = If(question("QuestionType").ToString() = "checklist", "checkbox", "radio")
                        For Each item As DataRow In New Tordevik.DAL.SurveyBll().GetOptions(CInt(question("QuestionId"))).Rows
                            html.Append("<label><input type=""" & inputType & """ name=""" & name & """ value=""" & HttpUtility.HtmlEncode(item("OptionValue").ToString()) & """ />" &
                                HttpUtility.HtmlEncode(item("OptionTitle").ToString()) & "</label>" & If(CInt(question("Direction")) = 1, "<br />", " ") & vbCrLf)
                        Next
                End Select
                html.Append(vbCrLf & "</fieldset>" & vbCrLf)
            Next
            ' The image path is relative to folderUrl, and the field is named code, which is what
            ' Refusal reads.
            If CBool(survey("IsCheckCode")) Then html.Append("<p>验证码 <input type=""text"" name=""code"" /> <img src=""" & folderUrl & "../admin/antibot.ashx"" alt="""" /></p>" & vbCrLf)
            html.Append("<p><input type=""submit"" value=""提 交"" />")
            ' The statistics link appears only when the survey allows it.
            If CBool(survey("IsAllowViewStatistics")) Then html.Append(" <a href=""" & folderUrl & "stat.aspx?id=" & survey("SurveyId").ToString() & """>查看统计</a>")
            html.Append("</p>" & vbCrLf & "</form>")
            Return html.ToString()
        End Function

    End Class

End Namespace
