Partial Public Class comment

    ''' <summary>
    ''' ~/comment.aspx: saves the comment (content) posted from an article's page (newsId) on an article that allows
    ''' comments, by the signed-in member (or a guest) from the visitor's address, waiting for the audit where the
    ''' article asks for one; the member earns each score type's comment points. Then goes back to the article.
    ''' </summary>
    Private Sub comment_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If Request.HttpMethod <> "POST" Then Return
        Dim article As DataRow = New Tordevik.DAL.NewsBll().GetNews(CInt(Val(Request.Form("newsId"))))
        If article Is Nothing OrElse Not CBool(article("AllowComment")) Then
            Response.Write("该文章不允许评论")
        ElseIf Trim(Request.Form("content")) = "" Then
            Response.Write("评论内容不能为空")
        Else
            Dim user As Tordevik.MembershipModule.Entity.UserInfo = New Tordevik.MembershipModule.BLL.Users().GetCurrentUser()
            Call New Tordevik.Data.Database().CustomSql("INSERT INTO tordevik_Comments (NewsId, UserName, Ip, Content, State) VALUES (@NewsId, @UserName, @Ip, @Content, @State)") _
                .AddInputParameter("NewsId", article("NewsId")).AddInputParameter("UserName", If(user Is Nothing, "", user.UserName)).AddInputParameter("Ip", Request.UserHostAddress) _
                .AddInputParameter("Content", Trim(Request.Form("content"))).AddInputParameter("State", If(CBool(article("CommentRequireAudit")), 0, 1)).ExecuteNonQuery()
            If user IsNot Nothing Then Call New Tordevik.MembershipModule.BLL.Users().AddScores(user.UserId, "txtComment", "发表评论")
            Response.Redirect("news.aspx?id=" & CStr(article("NewsId")))
        End If
    End Sub

End Class
