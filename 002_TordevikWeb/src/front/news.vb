Partial Public Class news

    ''' <summary>~/news.aspx?id=: the approved article's content template (its own dynamic one, or else its column's, or the column model's) with the article's fields and its column's, and its passed comments as the list; an article of no column (ColumnId 0) takes the first model's; a title article (NewsType 0) goes to its address (OpenUrl). Only to whom its view right lets in, its reading charge taken (<see cref="ReadingRight"/>):
    ''' an article of PurView 0 (继承栏目设置) takes its column's view right and reading charge.</summary>
    Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
        Dim article As DataRow = New Tordevik.DAL.NewsBll().GetNews(CInt(Val(Request.QueryString("id"))))
        If article Is Nothing OrElse CInt(article("State")) <> 3 Then
            Response.StatusCode = 404
            Return
        End If
        If CInt(article("NewsType")) = 0 Then Response.Redirect(CStr(article("OpenUrl")))
        Dim node As Tordevik.Entity.Node = If(New Tordevik.DAL.NodeBll().GetNode(CInt(article("ColumnId"))), New Tordevik.Entity.Node())
        Dim articleFields As Func(Of String, Object) = FrontTemplate.RowFields(article)
        Dim inherit As Boolean = CInt(article("PurView")) = 0
        If Not ReadingRight.LetIn(Me, writer, If(inherit, node.PurviewType, CInt(article("PurView"))), If(inherit, node.UserGroups, CStr(article("ViewRoles"))),
                                  If(inherit, ReadingRight.ColumnCharge(node, articleFields), articleFields)) Then Return
        Dim template As String = If(CBool(article("IsDynamicView")), CStr(article("DynamicTempletPage")), "")
        If template = "" Then template = node.ContentDynamicTempletPage
        If template = "" Then template = FrontTemplate.ModelTemplate(node, "ContentHtmlPage")
        Dim comments As DataTable = New Tordevik.Data.Database().CustomSql("SELECT * FROM tordevik_Comments WHERE NewsId = @NewsId AND ParentId = 0 AND State = 1 ORDER BY CommentId") _
            .AddInputParameter("NewsId", article("NewsId")).ToDataTable()
        Dim fieldValues As Dictionary(Of String, String) = New Tordevik.DAL.NewsBll().GetFieldValues(CInt(article("NewsId")))
        writer.Write(FrontTemplate.Text(Me, template, Function(name) If(articleFields(name), If(fieldValues.ContainsKey(name), fieldValues(name), GetType(Tordevik.Entity.Node).GetProperty(name)?.GetValue(node))), comments))
    End Sub

End Class
