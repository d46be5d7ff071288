Partial Public Class column

    ''' <summary>~/column.aspx?id=: the enabled column's list template (its own, or its model's; a single page, which has neither, takes the first model's) with the column's fields and its approved articles (State 3) as the list; a link column goes to its address. Only to whom the column's view right lets in (<see cref="ReadingRight"/>).</summary>
    Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
        Dim node As Tordevik.Entity.Node = New Tordevik.DAL.NodeBll().GetNode(CInt(Val(Request.QueryString("id"))))
        If node Is Nothing OrElse Not node.IsEnable Then
            Response.StatusCode = 404
            Return
        End If
        If node.ColumnType = 1 Then Response.Redirect(node.UrlAddress)
        If Not ReadingRight.LetIn(Me, writer, node.PurviewType, node.UserGroups) Then Return
        Dim template As String = node.ListDynamicTempletPage
        If template = "" Then template = FrontTemplate.ModelTemplate(node, "ListHtmlPage")
        writer.Write(FrontTemplate.Text(Me, template, Function(name) GetType(Tordevik.Entity.Node).GetProperty(name)?.GetValue(node), New DataView(New Tordevik.DAL.NewsBll().GetList(node.ColumnId, 0, ""), "State = 3", "", DataViewRowState.CurrentRows).ToTable()))
    End Sub

End Class
