Partial Public Class special

    ''' <summary>~/special.aspx?id=: the special's list template (special.tordevik when it names none) with the special's fields.</summary>
    Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
        Dim table As DataTable = New Tordevik.Data.Database().CustomSql("SELECT * FROM tordevik_Specials WHERE SpecialId = @SpecialId") _
            .AddInputParameter("SpecialId", CInt(Val(Request.QueryString("id")))).ToDataTable()
        If table.Rows.Count = 0 Then
            Response.StatusCode = 404
            Return
        End If
        Dim template As String = CStr(table.Rows(0)("ListDynamicTempletPage"))
        writer.Write(FrontTemplate.Text(Me, If(template = "", "special.tordevik", template), FrontTemplate.RowFields(table.Rows(0))))
    End Sub

End Class
