Partial Public Class special

    ''' <summary>~/special.aspx?id=: the special's list template (its dynamic one, or else its static one) with the special's fields.</summary>
    Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
        Dim table As DataTable = New Tordevik.Data.Database().CustomSql("SELECT * FROM tordevik_Specials WHERE SpecialId = @SpecialId") _
            .AddInputParameter("SpecialId", CInt(Val(Request.QueryString("id")))).ToDataTable()
        If table.Rows.Count = 0 Then
            Response.StatusCode = 404
            Return
        End If
        Dim template As String = CStr(table.Rows(0)("ListDynamicTempletPage"))
        If template = "" Then template = CStr(table.Rows(0)("ListHtmlTempletPage"))
        writer.Write(FrontTemplate.Text(Me, template, FrontTemplate.RowFields(table.Rows(0))))
    End Sub

End Class
