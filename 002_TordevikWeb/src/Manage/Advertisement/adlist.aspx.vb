' Lists ads page by page, with a search by name or position, an end-date filter, and an optional
' isEnable filter from the query string. The search state is kept in the URL: btnSearch_Click
' redirects with type, key, date and isEnable, and the first load copies these back into the
' controls before BindAds calls AdsBll.GetAds. BindAds fetches every matching row and lets a
' PagedDataSource pick the page the pager points at, so the pager's RecordCount is the full count.
' Row commands and the ticked-row delete change the data and then rebind.
Namespace Manage.Advertisement

    ''' <summary>
    ''' ~/admin/Advertisement/adlist.aspx[?isEnable=1|0]: the ads, searched by name or position and by the end of their time,
    ''' with their positions, clicks and showings, state; enabled, disabled or deleted one by one, or the ticked ones deleted.
    ''' </summary>
    Public Class adlist
        Inherits Base

        Protected WithEvents drpSerachType As DropDownList
        Protected WithEvents SearchTypeNameItem As ListItem
        Protected WithEvents SearchTypePositionItem As ListItem
        Protected WithEvents txtKey As TextBox
        Protected WithEvents drpDate As DropDownList
        Protected WithEvents DateAllItem As ListItem
        Protected WithEvents DateWeekItem As ListItem
        Protected WithEvents DateMonthItem As ListItem
        Protected WithEvents DateExpiredItem As ListItem
        Protected WithEvents btnSearch As Button
        Protected WithEvents btnDelete As LinkButton
        Protected WithEvents ADAdd As HtmlAnchor
        Protected WithEvents grdAD As Tordevik.Control.GridView
        Protected WithEvents SelectField As TemplateField
        Protected WithEvents IdField As BoundField
        Protected WithEvents NameField As BoundField
        Protected WithEvents PositionField As TemplateField
        Protected WithEvents CountField As TemplateField
        Protected WithEvents StatusField As TemplateField
        Protected WithEvents ActionField As TemplateField
        Protected WithEvents CheckBox1 As CheckBox
        Protected WithEvents literalPostion As Label
        Protected WithEvents hyperLinkCount As HyperLink
        Protected WithEvents literalIsEnable As Literal
        Protected WithEvents literalInDate As Literal
        Protected WithEvents btnEnable As LinkButton
        Protected WithEvents btnNotEnable As LinkButton
        Protected WithEvents hyperLinkUpdateAD As HyperLink
        Protected WithEvents hyperLinkPreview As HyperLink
        Protected WithEvents btnDel As LinkButton
        Protected WithEvents adPage As Wuqi.Webdiyer.AspNetPager

        Private Sub adlist_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            ' Restores the search controls from the URL that btnSearch_Click built.
            drpSerachType.SelectedValue = Request.QueryString("type")
            txtKey.Text = Request.QueryString("key")
            ' The date filter is carried as a list index, and Val turns a missing value into 0,
            ' the first entry.
            drpDate.SelectedIndex = CInt(Val(Request.QueryString("date")))
            BindAds()
        End Sub

        Private Sub BindAds()
            ' The date filter is passed as the selected index, so the order of items in drpDate
            ' must match what GetAds expects. isEnable goes through as the raw query string.
            Dim ads As DataTable = New Tordevik.DAL.AdsBll().GetAds(Request.QueryString("isEnable"), CInt(drpSerachType.SelectedValue), txtKey.Text.Trim(), drpDate.SelectedIndex)
            adPage.RecordCount = ads.Rows.Count
            ' The pager index is clamped to the page count and made zero-based. Example: with
            ' PageCount 3 and CurrentPageIndex 5, index 2, the last page, is shown.
            grdAD.DataSource = New PagedDataSource With {.DataSource = ads.DefaultView, .AllowPaging = True, .PageSize = adPage.PageSize, .CurrentPageIndex = Math.Min(adPage.CurrentPageIndex, adPage.PageCount) - 1}
            grdAD.DataBind()
        End Sub

        Protected Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Searching redirects so that the criteria end up in the query string that the first
            ' load reads. isEnable is URL-encoded and carried along.
            Response.Redirect("adlist.aspx?isEnable=" & Server.UrlEncode(Request.QueryString("isEnable")) & "&type=" & drpSerachType.SelectedValue & "&key=" & Server.UrlEncode(txtKey.Text) & "&date=" & drpDate.SelectedIndex)
        End Sub

        Protected Sub adPage_PageChanging(ByVal src As Object, ByVal e As Wuqi.Webdiyer.PageChangingEventArgs)
            BindAds()
        End Sub

        Protected Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Each ticked row is deleted on its own, through its own BLL instance, and the grid
            ' rebinds once at the end.
            For Each key As Object In CheckedKeys(grdAD)
                Call New Tordevik.DAL.AdsBll().DeleteAd(CInt(key))
            Next
            BindAds()
        End Sub

        Protected Sub grdAD_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            Dim bll As New Tordevik.DAL.AdsBll()
            ' Unknown commands return without rebinding. The three known commands all take the
            ' AdsId from the row's command argument.
            Select Case e.CommandName
                Case "DelItem" : bll.DeleteAd(CInt(e.CommandArgument))
                Case "ChangeEnable" : bll.SetEnable(CInt(e.CommandArgument), True)
                Case "ChangeNotEnable" : bll.SetEnable(CInt(e.CommandArgument), False)
                Case Else : Return
            End Select
            BindAds()
        End Sub

        Protected Sub grdAD_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            Dim ad As DataRowView = CType(e.Row.DataItem, DataRowView)
            Dim id As String = ad("AdsId").ToString()
            ' Position names come from a separate query for each row. They are HTML-encoded and
            ' joined with commas.
            CType(e.Row.FindControl("literalPostion"), Label).Text = String.Join(", ", New Tordevik.DAL.AdsBll().GetAdPositions(CInt(id)).Rows.Cast(Of DataRow)().Select(Function(p) Server.HtmlEncode(CStr(p("PositionName")))))
            ' Shown as clicks/views, for example 12/340.
            CType(e.Row.FindControl("hyperLinkCount"), HyperLink).Text = ad("ClickCount").ToString() & "/" & ad("ViewCount").ToString()
            CType(e.Row.FindControl("literalIsEnable"), Literal).Text = If(CBool(ad("IsEnable")), "已启用", "未启用")
            ' An ad counts as expired from the moment its ExpireDate is reached.
            Dim expired As Boolean = CDate(ad("ExpireDate")) <= DateTime.Now
            ' Expiry takes priority over not started. A null StartDate sets no start limit, and an
            ' ad that is running gets no label.
            CType(e.Row.FindControl("literalInDate"), Literal).Text = If(expired, " 已到期", If(Not IsDBNull(ad("StartDate")) AndAlso CDate(ad("StartDate")) > DateTime.Now, " 未开始", ""))
            ' All three buttons carry the AdsId that RowCommand reads.
            For Each name As String In {"btnEnable", "btnNotEnable", "btnDel"}
                CType(e.Row.FindControl(name), LinkButton).CommandArgument = id
            Next
            ' Only the button that switches the ad to the other state is shown.
            CType(e.Row.FindControl("btnEnable"), LinkButton).Visible = Not CBool(ad("IsEnable"))
            CType(e.Row.FindControl("btnNotEnable"), LinkButton).Visible = CBool(ad("IsEnable"))
            CType(e.Row.FindControl("hyperLinkUpdateAD"), HyperLink).NavigateUrl = "updatead.aspx?id=" & id
            CType(e.Row.FindControl("hyperLinkPreview"), HyperLink).NavigateUrl = "preview.aspx?id=" & id
        End Sub

    End Class

End Namespace
