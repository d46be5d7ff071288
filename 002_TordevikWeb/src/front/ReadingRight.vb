''' <summary>
''' Who may read the front pages' content, by its view right (1 open, 2 signed-in members, 3 the members of the roles whose ids it
''' joins by commas), and what reading an article takes (tordevik_News's ChargeMode: 0 a least score, MinScore of MinScoreType; 1 SpendScore
''' of ScoreType charged once; 2 charged again by RepeatMode, see <see cref="Tordevik.MembershipModule.BLL.Users.ChargeReading"/>). A visitor
''' who is refused is sent to ~/login.aspx; a member gets the refusal's message through the site's template member/refusal.tordevik.
''' </summary>
Public NotInheritable Class ReadingRight

    ''' <summary>True when the session's user may read the content (an article's fields in <paramref name="article"/>, its due charge then taken); else refuses.</summary>
    Public Shared Function LetIn(ByVal page As Page, ByVal writer As HtmlTextWriter, ByVal purview As Integer, ByVal roleIds As String, Optional ByVal article As Func(Of String, Object) = Nothing) As Boolean
        Dim user As Tordevik.MembershipModule.Entity.UserInfo = New Tordevik.MembershipModule.BLL.Users().GetCurrentUser()
        Dim message As String = Refusal(user, purview, roleIds, article)
        If message Is Nothing Then Return True
        If user Is Nothing Then page.Response.Redirect("~/login.aspx")
        writer.Write(FrontTemplate.Text(page, "member/refusal.tordevik", Function(name) If(name = "Message", message, Nothing)))
        Return False
    End Function

    ''' <summary>Why the user (Nothing: a visitor) may not read the content, or Nothing.</summary>
    Private Shared Function Refusal(ByVal user As Tordevik.MembershipModule.Entity.UserInfo, ByVal purview As Integer, ByVal roleIds As String, ByVal article As Func(Of String, Object)) As String
        Dim least As Boolean = article IsNot Nothing AndAlso article("ChargeMode") = 0 AndAlso article("MinScore") > 0
        Dim charged As Boolean = article IsNot Nothing AndAlso article("ChargeMode") > 0 AndAlso article("SpendScore") > 0
        If user Is Nothing Then Return If(purview = 1 AndAlso Not least AndAlso Not charged, Nothing, "请先登录")
        If purview = 3 AndAlso Not New Tordevik.MembershipModule.BLL.Roles().GetRoleIdsForUser(user.UserId).Any(Function(id) roleIds.Split(","c).Contains(id.ToString())) Then Return "您没有浏览此内容的权限"
        Dim users As New Tordevik.MembershipModule.BLL.Users()
        If least AndAlso users.GetScore(user.UserId, article("MinScoreType")) < article("MinScore") Then Return "您的积分不足，需要达到" & article("MinScore") & "积分才能阅读"
        If charged AndAlso Not users.ChargeReading(user.UserId, article("NewsId"), article("Title"), article("ScoreType"), article("SpendScore"),
                                                   If(article("ChargeMode") = 2, article("RepeatMode"), -1), article("ChargeHours"), article("ChargeTimes")) Then
            Return "您的积分不足，阅读此文章需要" & article("SpendScore") & "积分"
        End If
        Return Nothing
    End Function

    ''' <summary>The column's reading charge as an article's fields (its choice, see <see cref="Tordevik.Entity.Node.ChargeMode"/>, as ChargeMode and RepeatMode), the others the article's.</summary>
    Public Shared Function ColumnCharge(ByVal node As Tordevik.Entity.Node, ByVal article As Func(Of String, Object)) As Func(Of String, Object)
        Dim charge As New Dictionary(Of String, Object) From {
            {"ChargeMode", {1, 2, 2, 2, 2, 2, 0}(node.ChargeMode - 1)}, {"RepeatMode", {0, 1, 2, 0, 3, 1, 0}(node.ChargeMode - 1)},
            {"ChargeHours", node.ChargeHours}, {"ChargeTimes", If(node.ChargeMode = 6, 0, node.ChargeTimes)},
            {"MinScoreType", node.ScoreType}, {"MinScore", node.MinScore}, {"ScoreType", node.ScoreType}, {"SpendScore", node.SpendScore}}
        Return Function(name) If(charge.ContainsKey(name), charge(name), article(name))
    End Function

End Class
