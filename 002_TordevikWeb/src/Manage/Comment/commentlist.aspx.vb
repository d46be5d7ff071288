' Admin list of article comments, and through commentreplylist the list of a comment's replies. On
' the first GET, BindComments takes the filters from the query string and binds one page of
' CommentBll.GetList to the repeater. The search button puts the filters into a redirect URL so
' they are read back on the next load. Each row's buttons carry the comment id as CommandArgument
' for ItemCommand. The bulk buttons go through ForChecked, which reads the id from each row's
' hidden field. Every action ends by rebinding.
Namespace Manage.Comment

    ''' <summary>~/admin/Comment/commentlist.aspx: the comments on the articles, searched and paged, audited, marked
    ''' wonderful and deleted one by one or the checked ones; base of the list of a comment's replies.</summary>
    Public Class commentlist
        Inherits Base

        Protected WithEvents CheckBoxWonderful As CheckBox
        Protected WithEvents CommentPage As Global.Wuqi.Webdiyer.AspNetPager
        Protected WithEvents LinkButtonUnWonderful As LinkButton
        Protected WithEvents LinkButtonWonderful As LinkButton
        Protected WithEvents Repeater1 As Repeater
        Protected WithEvents btnCheckFalse As LinkButton
        Protected WithEvents btnCheckPass As LinkButton
        Protected WithEvents btnDelete As LinkButton
        Protected WithEvents btnSearch As Button
        Protected WithEvents drpCheckState As DropDownList
        Protected WithEvents drpSearchType As DropDownList
        Protected WithEvents txtKey As TextBox

        ''' <summary>The audit states' names, by state.</summary>
        Private Shared ReadOnly StateNames() As String = {"待审核", "已审核", "审核不通过"}

        Private Sub commentlist_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' Only the first GET binds here; postbacks rebind inside their handlers.
            If Not IsPostBack Then BindComments()
        End Sub

        Protected Overridable Sub BindComments()
            ' The query string fills the filters only on the first GET. On a postback the
            ' controls' posted values are used instead.
            If Not IsPostBack Then
                drpSearchType.SelectedValue = Request.QueryString("type")
                txtKey.Text = Request.QueryString("key")
                drpCheckState.SelectedValue = Request.QueryString("state")
                ' Only "1" checks the box; any other value or none leaves it unchecked.
                CheckBoxWonderful.Checked = Request.QueryString("wonderful") = "1"
            End If
            Dim pages As New PagedDataSource()
            ' The reply list passes a comment id as the first argument; here it is 0. An empty
            ' state choice goes in as -1.
            pages.DataSource = New Tordevik.DAL.CommentBll().GetList(0, CInt(drpSearchType.SelectedValue), txtKey.Text,
                If(drpCheckState.SelectedValue = "", -1, CInt(drpCheckState.SelectedValue)), CheckBoxWonderful.Checked).DefaultView
            pages.AllowPaging = True
            ' RecordCount must be set before PageCount is read on the next line. The pager's
            ' 1-based index is then clamped and made 0-based: with 3 pages and the pager on page
            ' 5, Min gives 3 and the index is 2.
            pages.PageSize = CommentPage.PageSize
            CommentPage.RecordCount = pages.DataSourceCount
            pages.CurrentPageIndex = Math.Min(CommentPage.CurrentPageIndex, CommentPage.PageCount) - 1
            Repeater1.DataSource = pages
            Repeater1.DataBind()
        End Sub

        Protected Sub CommentPage_PageChanging(ByVal src As Object, ByVal e As Wuqi.Webdiyer.PageChangingEventArgs)
            ' The page is rebound through BindComments, which reads the index from CommentPage.
            BindComments()
        End Sub

        Protected Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' The filters go into the URL, so the redirected GET reapplies them on load. Only the
            ' free-text key needs URL-encoding; the rest are list values.
            Response.Redirect("commentlist.aspx?type=" & drpSearchType.SelectedValue & "&key=" & Server.UrlEncode(txtKey.Text) & "&state=" & drpCheckState.SelectedValue & "&wonderful=" & If(CheckBoxWonderful.Checked, "1", "0"))
        End Sub

        Protected Sub Repeater1_ItemDataBound(ByVal sender As Object, ByVal e As RepeaterItemEventArgs)
            ' Header, footer and separator items have no data row, so they are skipped.
            If e.Item.ItemType <> ListItemType.Item AndAlso e.Item.ItemType <> ListItemType.AlternatingItem Then Return
            Dim comment As DataRowView = CType(e.Item.DataItem, DataRowView)
            Dim id As String = comment("CommentId").ToString()
            CType(e.Item.FindControl("HiddenFieldCommentId"), HiddenField).Value = id
            ' User-entered fields are HTML-encoded; the counts and the date are formatted values.
            CType(e.Item.FindControl("LiteralUserName"), Literal).Text = Server.HtmlEncode(comment("UserName"))
            CType(e.Item.FindControl("LiteralIP"), Literal).Text = Server.HtmlEncode(comment("Ip"))
            CType(e.Item.FindControl("LiteralReply"), Literal).Text = comment("Replies").ToString()
            CType(e.Item.FindControl("LiteralVotes"), Literal).Text = comment("Votes").ToString()
            CType(e.Item.FindControl("LiteralInputDate"), Literal).Text = CDate(comment("InputDate")).ToString("yyyy-MM-dd HH:mm")
            CType(e.Item.FindControl("LiteralWonderful"), Literal).Text = If(CBool(comment("IsWonderful")), "精华", "")
            ' State indexes StateNames: 0 awaiting audit, 1 audited, 2 failed. Any other value
            ' throws.
            CType(e.Item.FindControl("LiteralState"), Literal).Text = StateNames(CInt(comment("State")))
            CType(e.Item.FindControl("LiteralContent"), Literal).Text = Server.HtmlEncode(comment("Content"))
            CType(e.Item.FindControl("hyperLinkViewReply"), HyperLink).NavigateUrl = "commentreplylist.aspx?commentId=" & id
            ' All three row buttons carry the id, which ItemCommand reads back.
            For Each button As String In {"btnStatePass", "btnStateFalse", "btnDel"}
                CType(e.Item.FindControl(button), LinkButton).CommandArgument = id
            Next
            ' Pass shows unless the comment is already passed (state 1), and fail shows only when
            ' it is. So comments in state 0 and state 2 offer pass only.
            e.Item.FindControl("btnStatePass").Visible = CInt(comment("State")) <> 1
            e.Item.FindControl("btnStateFalse").Visible = CInt(comment("State")) = 1
        End Sub

        Protected Sub Repeater1_ItemCommand(ByVal source As Object, ByVal e As RepeaterCommandEventArgs)
            Dim comments As New Tordevik.DAL.CommentBll()
            ' "Public" sets state 1, "NotPublic" sets 2, and "Delete" removes the comment. Any
            ' other command just rebinds.
            Select Case e.CommandName
                Case "Public" : comments.SetState(CInt(e.CommandArgument), 1)
                Case "NotPublic" : comments.SetState(CInt(e.CommandArgument), 2)
                Case "Delete" : comments.Delete(CInt(e.CommandArgument))
            End Select
            BindComments()
        End Sub

        ''' <summary>Does <paramref name="work"/> on each checked comment, then shows the list again.</summary>
        Private Sub ForChecked(ByVal work As Action(Of Tordevik.DAL.CommentBll, Integer))
            ' One CommentBll serves every checked row.
            Dim comments As New Tordevik.DAL.CommentBll()
            For Each item As RepeaterItem In Repeater1.Items
                ' The id comes from the hidden field that ItemDataBound filled for this row.
                If CType(item.FindControl("CheckBox1"), CheckBox).Checked Then work(comments, CInt(CType(item.FindControl("HiddenFieldCommentId"), HiddenField).Value))
            Next
            ' The list is rebound once, after all checked rows are done.
            BindComments()
        End Sub

        Protected Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs)
            ForChecked(Sub(comments, id) comments.Delete(id))
        End Sub

        Protected Sub btnCheckPass_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' State 1 is the same passed state the row's "Public" command sets.
            ForChecked(Sub(comments, id) comments.SetState(id, 1))
        End Sub

        Protected Sub btnCheckFalse_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' State 2 is the same failed state the row's "NotPublic" command sets.
            ForChecked(Sub(comments, id) comments.SetState(id, 2))
        End Sub

        Protected Sub LinkButtonWonderful_Click(ByVal sender As Object, ByVal e As EventArgs)
            ForChecked(Sub(comments, id) comments.SetWonderful(id, True))
        End Sub

        Protected Sub LinkButtonUnWonderful_Click(ByVal sender As Object, ByVal e As EventArgs)
            ForChecked(Sub(comments, id) comments.SetWonderful(id, False))
        End Sub

    End Class

End Namespace
