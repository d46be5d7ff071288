Partial Public Class special

    ''' <summary>~/special.aspx?id=: the enabled special's list template (its dynamic one, or else its static one) with the special's fields and its approved articles (State 3) as the list; a link special goes to its address. Only to whom the special's view right lets in (<see cref="ReadingRight"/>).</summary>
    Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
        Dim item As Tordevik.Entity.Special = New Tordevik.DAL.SpecialBll().GetSpecial(CInt(Val(Request.QueryString("id"))))
        If item Is Nothing OrElse Not item.IsEnable Then
            Response.StatusCode = 404
            Return
        End If
        If item.IsLink Then Response.Redirect(item.UrlAddress)
        If Not ReadingRight.LetIn(Me, writer, item.PurviewType, item.UserGroups) Then Return
        writer.Write(FrontTemplate.Text(Me, If(item.ListDynamicTempletPage <> "", item.ListDynamicTempletPage, item.ListHtmlTempletPage), Function(name) GetType(Tordevik.Entity.Special).GetProperty(name)?.GetValue(item), New DataView(New Tordevik.DAL.SpecialBll().GetContents(item.SpecialId, ""), "State = 3", "", DataViewRowState.CurrentRows).ToTable()))
    End Sub

End Class
