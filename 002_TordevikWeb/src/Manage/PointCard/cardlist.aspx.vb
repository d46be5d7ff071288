' Lists point cards with a number search and lock, expiry and use filters, shows them in pages,
' and applies lock, unlock and delete to ticked rows or deletes a single row. Searching redirects
' with the filters in the query string, and the first GET restores them from there, so a filtered
' list has its own URL. FindCards is the one source of rows for both the grid and the CSV export,
' so both use the same filters. Every action ends by rebinding through BindCards.
Namespace Manage.PointCard

    ''' <summary>
    ''' ~/admin/PointCard/cardlist.aspx: the point cards, searched by number and by lock, end and use; the ticked ones locked,
    ''' unlocked or deleted, one deleted by its row; the cards found exported as a CSV file.
    ''' </summary>
    Public Class cardlist
        Inherits Base

        Protected WithEvents txtKey As TextBox
        Protected WithEvents DropDownListLockState As DropDownList
        Protected WithEvents DropDownListExpired As DropDownList
        Protected WithEvents DropDownListUsed As DropDownList
        Protected WithEvents btnSearch As Button
        Protected WithEvents ButtonExport As Button
        Protected WithEvents btnDelete As LinkButton
        Protected WithEvents btnUnlock As LinkButton
        Protected WithEvents btnLock As LinkButton
        Protected WithEvents linkAdd As HtmlAnchor
        Protected WithEvents linkAddBatch As HtmlAnchor
        Protected WithEvents grdCard As Tordevik.Control.GridView
        Protected WithEvents cardPage As Wuqi.Webdiyer.AspNetPager

        Private Sub cardlist_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            ' Filters are restored only on the first GET; postbacks keep the values posted by the
            ' controls.
            txtKey.Text = Request.QueryString("key")
            DropDownListLockState.SelectedValue = Request.QueryString("locked")
            DropDownListExpired.SelectedValue = Request.QueryString("expired")
            DropDownListUsed.SelectedValue = Request.QueryString("used")
            BindCards()
        End Sub

        Private Function FindCards() As DataTable
            Return New Tordevik.DAL.PointCardBll().GetCards(txtKey.Text.Trim(), DropDownListLockState.SelectedValue, DropDownListExpired.SelectedValue, DropDownListUsed.SelectedValue)
        End Function

        Private Sub BindCards()
            Dim cards As DataTable = FindCards()
            cardPage.RecordCount = cards.Rows.Count
            ' The pager's index is one higher than PagedDataSource's and is first clamped to the
            ' page count. For example, with index 3 but only 2 pages left after deletes, page
            ' index 1, the last page, is bound.
            grdCard.DataSource = New PagedDataSource With {.DataSource = cards.DefaultView, .AllowPaging = True, .PageSize = cardPage.PageSize, .CurrentPageIndex = Math.Min(cardPage.CurrentPageIndex, cardPage.PageCount) - 1}
            grdCard.DataBind()
        End Sub

        Protected Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Redirecting instead of rebinding puts the filters into the URL, which the next
            ' first-GET load reads back; only the key needs URL encoding.
            Response.Redirect("cardlist.aspx?key=" & Server.UrlEncode(txtKey.Text) & "&locked=" & DropDownListLockState.SelectedValue & "&expired=" & DropDownListExpired.SelectedValue & "&used=" & DropDownListUsed.SelectedValue)
        End Sub

        Protected Sub cardPage_PageChanging(ByVal src As Object, ByVal e As Wuqi.Webdiyer.PageChangingEventArgs)
            BindCards()
        End Sub

        Protected Sub ButtonExport_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Clearing first drops any page output already buffered, so the response holds only
            ' the CSV text.
            Response.Clear()
            Response.ContentType = "text/csv"
            Response.AddHeader("Content-Disposition", "attachment; filename=cards.csv")
            Response.Write("CardGuid,CardPassword,Money,Point" & vbCrLf)
            For Each card As DataRow In FindCards().Rows
                ' Money is written with "0.##", so 12.50 appears as 12.5 and 10.00 as 10.
                Response.Write(card("CardGuid") & "," & card("CardPassword") & "," & CDec(card("Money")).ToString("0.##") & "," & card("Point") & vbCrLf)
            Next
            ' Ending the response stops the page from rendering its HTML after the file.
            Response.End()
        End Sub

        ''' <summary>Does <paramref name="action"/> with the id of each ticked card, then shows the list again.</summary>
        Private Sub ForTicked(ByVal action As Action(Of Integer))
            For Each key As Object In CheckedKeys(grdCard)
                action(CInt(key))
            Next
            BindCards()
        End Sub

        Protected Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' AddressOf binds the delegate to the one PointCardBll created here, which serves
            ' every ticked id; the lock lambdas build a new one per id.
            ForTicked(AddressOf New Tordevik.DAL.PointCardBll().DeleteCard)
        End Sub

        Protected Sub btnLock_Click(ByVal sender As Object, ByVal e As EventArgs)
            ForTicked(Sub(id) Call New Tordevik.DAL.PointCardBll().SetLock(id, True))
        End Sub

        Protected Sub btnUnlock_Click(ByVal sender As Object, ByVal e As EventArgs)
            ForTicked(Sub(id) Call New Tordevik.DAL.PointCardBll().SetLock(id, False))
        End Sub

        Protected Sub grdCard_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            If e.CommandName = "DelItem" Then
                Call New Tordevik.DAL.PointCardBll().DeleteCard(CInt(e.CommandArgument))
                BindCards()
            End If
        End Sub

        Protected Sub grdCard_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            Dim card As DataRowView = CType(e.Row.DataItem, DataRowView)
            Dim id As String = card("CardId").ToString()
            ' The grid shows two decimals, unlike the export: 10 appears as 10.00.
            CType(e.Row.FindControl("literalMoney"), Literal).Text = CDec(card("Money")).ToString("0.00")
            CType(e.Row.FindControl("literalClass"), Literal).Text = Server.HtmlEncode(Convert.ToString(card("CardTypeName")))
            CType(e.Row.FindControl("literalScoreName"), Literal).Text = "ExtScore" & card("ScoreType").ToString()
            CType(e.Row.FindControl("literalIsLock"), Literal).Text = If(CBool(card("IsLock")), "已锁定", "未锁定")
            ' A card with no end date counts as not expired; one whose end date is now or earlier
            ' counts as expired.
            CType(e.Row.FindControl("literalInDate"), Literal).Text = If(Not IsDBNull(card("ExpireDate")) AndAlso CDate(card("ExpireDate")) <= DateTime.Now, " 已到期", " 未到期")
            CType(e.Row.FindControl("literalIsUse"), Literal).Text = If(CBool(card("IsUse")), " 已使用", " 未使用")
            With CType(e.Row.FindControl("hyperLinkUpdateCard"), HyperLink)
                .Text = "修改"
                .NavigateUrl = "updatecard.aspx?id=" & id
            End With
            With CType(e.Row.FindControl("hyperLinkUseCard"), HyperLink)
                .Text = "充值"
                .NavigateUrl = "usecard.aspx?id=" & id
                ' Only unused cards get the use link.
                .Visible = Not CBool(card("IsUse"))
            End With
            CType(e.Row.FindControl("btnDel"), LinkButton).CommandArgument = id
        End Sub

    End Class

End Namespace
