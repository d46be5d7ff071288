Partial Public Class column

    ''' <summary>~/column.aspx?id=: the enabled column's list template (its own, or its model's; a single page, which has neither, takes the first model's) with the column's fields and its approved articles (State 3) as the list; a link column goes to its address.</summary>
    Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
        Dim node As Tordevik.Entity.Node = New Tordevik.DAL.NodeBll().GetNode(CInt(Val(Request.QueryString("id"))))
        If node Is Nothing OrElse Not node.IsEnable Then
            Response.StatusCode = 404
            Return
        End If
        If node.ColumnType = 1 Then Response.Redirect(node.UrlAddress)
        Dim template As String = node.ListDynamicTempletPage
        Dim models As DataTable = New Tordevik.DAL.NodeBll().GetModels()
        If template = "" Then template = CStr(If(models.Select("ModelId = " & node.ModelId).FirstOrDefault(), models.Rows(0))("ListHtmlPage"))
        writer.Write(FrontTemplate.Text(Me, template, Function(name) GetType(Tordevik.Entity.Node).GetProperty(name)?.GetValue(node), New DataView(New Tordevik.DAL.NewsBll().GetList(node.ColumnId, 0, ""), "State = 3", "", DataViewRowState.CurrentRows).ToTable()))
    End Sub

End Class
