Partial Public Class news

    ''' <summary>~/news.aspx?id=: the approved article's content template (its column's, or the column model's) with the article's fields and its column's, and its passed comments as the list; an article of no column (ColumnId 0) takes the first model's.</summary>
    Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
        Dim article As DataRow = New Tordevik.DAL.NewsBll().GetNews(CInt(Val(Request.QueryString("id"))))
        If article Is Nothing OrElse CInt(article("State")) <> 3 Then
            Response.StatusCode = 404
            Return
        End If
        Dim node As Tordevik.Entity.Node = If(New Tordevik.DAL.NodeBll().GetNode(CInt(article("ColumnId"))), New Tordevik.Entity.Node())
        Dim template As String = node.ContentDynamicTempletPage
        Dim models As DataTable = New Tordevik.DAL.NodeBll().GetModels()
        If template = "" Then template = CStr(If(models.Select("ModelId = " & node.ModelId).FirstOrDefault(), models.Rows(0))("ContentHtmlPage"))
        Dim articleFields As Func(Of String, Object) = FrontTemplate.RowFields(article)
        Dim comments As DataTable = New Tordevik.Data.Database().CustomSql("SELECT * FROM tordevik_Comments WHERE NewsId = @NewsId AND ParentId = 0 AND State = 1 ORDER BY CommentId") _
            .AddInputParameter("NewsId", article("NewsId")).ToDataTable()
        writer.Write(FrontTemplate.Text(Me, template, Function(name) If(articleFields(name), GetType(Tordevik.Entity.Node).GetProperty(name)?.GetValue(node)), comments))
    End Sub

End Class
