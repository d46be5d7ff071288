' Lists point card types in pages and deletes them either by a row's button or by ticked rows.
' BindCardTypes reloads all types, gives their count to the pager and binds only the current page.
' Every delete ends by calling it again.
Namespace Manage.PointCard

    ''' <summary>~/admin/PointCard/cardtypelist.aspx: the point card types; deleted one by one or the ticked ones.</summary>
    Public Class cardtypelist
        Inherits Base

        Protected WithEvents btnDelete As LinkButton
        Protected WithEvents linkAdd As HtmlAnchor
        Protected WithEvents grdCardType As Tordevik.Control.GridView
        Protected WithEvents cardTypePage As Wuqi.Webdiyer.AspNetPager

        Private Sub cardtypelist_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then BindCardTypes()
        End Sub

        Private Sub BindCardTypes()
            Dim types As DataTable = New Tordevik.DAL.PointCardBll().GetCardTypes()
            cardTypePage.RecordCount = types.Rows.Count
            ' This uses the same clamp as the card list: the pager's index is offset by one and
            ' capped at its page count, so a page emptied by deletes falls back to the last page.
            grdCardType.DataSource = New PagedDataSource With {.DataSource = types.DefaultView, .AllowPaging = True, .PageSize = cardTypePage.PageSize, .CurrentPageIndex = Math.Min(cardTypePage.CurrentPageIndex, cardTypePage.PageCount) - 1}
            grdCardType.DataBind()
        End Sub

        Protected Sub cardTypePage_PageChanging(ByVal src As Object, ByVal e As Wuqi.Webdiyer.PageChangingEventArgs)
            BindCardTypes()
        End Sub

        Protected Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs)
            For Each key As Object In CheckedKeys(grdCardType)
                ' Each ticked key is converted to Integer and deleted through its own
                ' PointCardBll; the list is rebound once after the loop.
                Call New Tordevik.DAL.PointCardBll().DeleteCardType(CInt(key))
            Next
            BindCardTypes()
        End Sub

        Protected Sub grdCardType_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            If e.CommandName = "DelItem" Then
                Call New Tordevik.DAL.PointCardBll().DeleteCardType(CInt(e.CommandArgument))
                BindCardTypes()
            End If
        End Sub

        Protected Sub grdCardType_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            ' The edit link and the row's delete button both carry this id, which
            ' grdCardType_RowCommand reads back for DelItem.
            Dim id As String = CType(e.Row.DataItem, DataRowView)("CardTypeId").ToString()
            With CType(e.Row.FindControl("hyperLinkUpdateType"), HyperLink)
                .Text = "修改"
                .NavigateUrl = "updatecardtype.aspx?id=" & id
            End With
            CType(e.Row.FindControl("btnDel"), LinkButton).CommandArgument = id
        End Sub

    End Class

End Namespace
