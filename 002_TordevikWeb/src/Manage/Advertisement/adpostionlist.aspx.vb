' Lists ad positions page by page with a name search, in the same pattern as the ad list.
' Searching redirects with key, the first load copies key back into the box, and BindPositions
' pages the full result with a PagedDataSource. Positions are deleted by their PositionGuid code
' rather than by PositionId, both from a row button and from the ticked rows. The edit link uses
' PositionId, and the script link uses the code.
Namespace Manage.Advertisement

    ''' <summary>~/admin/Advertisement/adpostionlist.aspx: the ad positions, searched by name, with their number of ads; deleted one by one or the ticked ones.</summary>
    Public Class adpostionlist
        Inherits Base

        Protected WithEvents txtKey As TextBox
        Protected WithEvents btnSearch As Button
        Protected WithEvents AdPostionAdd As HtmlAnchor
        Protected WithEvents btnDelete As LinkButton
        Protected WithEvents grdADPostion As Tordevik.Control.GridView
        Protected WithEvents adPostionPage As Wuqi.Webdiyer.AspNetPager

        Private Sub adpostionlist_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            txtKey.Text = Request.QueryString("key")
            BindPositions()
        End Sub

        Private Sub BindPositions()
            ' Gets every matching position; RecordCount below is the full count and the
            ' PagedDataSource picks the page.
            Dim positions As DataTable = New Tordevik.DAL.AdsBll().GetPositions(txtKey.Text.Trim())
            adPostionPage.RecordCount = positions.Rows.Count
            ' Clamps the pager index to the page count and makes it zero-based, so index 4 of 3
            ' pages shows index 2.
            grdADPostion.DataSource = New PagedDataSource With {.DataSource = positions.DefaultView, .AllowPaging = True, .PageSize = adPostionPage.PageSize, .CurrentPageIndex = Math.Min(adPostionPage.CurrentPageIndex, adPostionPage.PageCount) - 1}
            grdADPostion.DataBind()
        End Sub

        Protected Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' The key goes into the query string, and the first load copies it back into txtKey.
            Response.Redirect("adpostionlist.aspx?key=" & Server.UrlEncode(txtKey.Text))
        End Sub

        Protected Sub adPostionPage_PageChanging(ByVal src As Object, ByVal e As Wuqi.Webdiyer.PageChangingEventArgs)
            BindPositions()
        End Sub

        Protected Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs)
            For Each key As Object In CheckedKeys(grdADPostion)
                ' Here the keys of ticked rows are position codes, converted with CStr.
                Call New Tordevik.DAL.AdsBll().DeletePosition(CStr(key))
            Next
            BindPositions()
        End Sub

        Protected Sub grdADPostion_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            If e.CommandName = "DelItem" Then
                Call New Tordevik.DAL.AdsBll().DeletePosition(CStr(e.CommandArgument))
                BindPositions()
            End If
        End Sub

        Protected Sub grdADPostion_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            Dim position As DataRowView = CType(e.Row.DataItem, DataRowView)
            ' AdCount comes with each position row and is shown as it is.
            CType(e.Row.FindControl("literalAdCount"), Literal).Text = position("AdCount").ToString()
            ' The code is URL-encoded because it is free text entered on the add page.
            CType(e.Row.FindControl("hyperLinkJS"), HyperLink).NavigateUrl = "../Dialog/viewadjs.aspx?id=" & Server.UrlEncode(CStr(position("PositionGuid")))
            CType(e.Row.FindControl("hyperLinkUpdate"), HyperLink).NavigateUrl = "updateadpostion.aspx?id=" & position("PositionId").ToString()
            ' The delete argument is the code, not the id, which matches the String parameter of
            ' DeletePosition.
            CType(e.Row.FindControl("btnDel"), LinkButton).CommandArgument = CStr(position("PositionGuid"))
        End Sub

    End Class

End Namespace
