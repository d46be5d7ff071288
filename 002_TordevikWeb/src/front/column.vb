Partial Public Class column

    ''' <summary>~/column.aspx?id=: the column's list template (its own, or its model's) with the column's fields and its approved articles (State 3) as the list.</summary>
    Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
        Dim node As Tordevik.Entity.Node = New Tordevik.DAL.NodeBll().GetNode(CInt(Val(Request.QueryString("id"))))
        If node Is Nothing Then
            Response.StatusCode = 404
            Return
        End If
        Dim template As String = node.ListDynamicTempletPage
        If template = "" Then template = CStr(New Tordevik.DAL.NodeBll().GetModels().Select("ModelId = " & node.ModelId)(0)("ListHtmlPage"))
        writer.Write(FrontTemplate.Text(Me, template, Function(name) GetType(Tordevik.Entity.Node).GetProperty(name)?.GetValue(node), New DataView(New Tordevik.DAL.NewsBll().GetList(node.ColumnId, 0, ""), "State = 3", "", DataViewRowState.CurrentRows).ToTable()))
    End Sub

End Class
