Partial Public Class news

    ''' <summary>~/news.aspx?id=: the approved article's content template (its column's, or the column model's) with the article's fields and its column's.</summary>
    Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
        Dim article As DataRow = New Tordevik.DAL.NewsBll().GetNews(CInt(Val(Request.QueryString("id"))))
        If article Is Nothing OrElse CInt(article("State")) <> 3 Then
            Response.StatusCode = 404
            Return
        End If
        Dim node As Tordevik.Entity.Node = New Tordevik.DAL.NodeBll().GetNode(CInt(article("ColumnId")))
        Dim template As String = node.ContentDynamicTempletPage
        If template = "" Then template = CStr(New Tordevik.DAL.NodeBll().GetModels().Select("ModelId = " & node.ModelId)(0)("ContentHtmlPage"))
        Dim articleFields As Func(Of String, Object) = FrontTemplate.RowFields(article)
        writer.Write(FrontTemplate.Text(Me, template, Function(name) If(articleFields(name), GetType(Tordevik.Entity.Node).GetProperty(name)?.GetValue(node))))
    End Sub

End Class
