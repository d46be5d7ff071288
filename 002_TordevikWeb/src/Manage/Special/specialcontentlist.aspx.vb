' Lists the content of one special topic page by page, filtered by a title search, and lets
' content be removed one item at a time or all together. The topic id read on the first view is
' kept in a hidden field, and every rebind, delete and page change reads it from there. Bind
' fetches the whole matching table on each call and cuts out the pager's page in memory, so
' RecordCount is the full number of matches.
Namespace Manage.Special

    ''' <summary>The content of the query's special topic, a page at a time, searched by title; content is taken out one by one or all at once.</summary>
    Public Class specialcontentlist
        Inherits Base

        Protected WithEvents ScriptManagerProxy1 As ScriptManagerProxy
        Protected WithEvents btnSearch As Button
        Protected WithEvents dropChangeNews As DropDownList
        Protected WithEvents hiddenSpecialId As HiddenField
        Protected WithEvents linMoveAll As LinkButton
        Protected WithEvents showSpecialName As HtmlGenericControl
        Protected WithEvents specialList As Tordevik.Control.GridView
        Protected WithEvents specialPage As Wuqi.Webdiyer.AspNetPager
        Protected WithEvents txtSearch As TextBox

        Private ReadOnly Bll As New Tordevik.DAL.SpecialBll()

        Private Sub List_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then
                Dim special As Tordevik.Entity.Special = Bll.GetSpecial(CInt(Val(Request.QueryString("specialId"))))
                If special Is Nothing Then
                    ShowMessage("专题内容", "专题不存在。", "speciallist.aspx")
                    Return
                End If
                hiddenSpecialId.Value = special.SpecialId.ToString()
                showSpecialName.InnerText = special.SpecialName
                ' Each model's name becomes the item text and its id the value; the list is filled
                ' only on the first view.
                For Each model As DataRow In New Tordevik.DAL.NodeBll().GetModels().Rows
                    dropChangeNews.Items.Add(New ListItem(model("ModelName").ToString(), model("ModelId").ToString()))
                Next
                ' The search key comes from the query string because btnSearch redirects with it
                ' instead of rebinding.
                txtSearch.Text = Request.QueryString("key")
                Bind()
            End If
        End Sub

        Private Sub Bind()
            Dim contents As DataTable = Bll.GetContents(CInt(hiddenSpecialId.Value), txtSearch.Text.Trim())
            specialPage.RecordCount = contents.Rows.Count
            ' Pages are numbered from 1. With PageSize 20 on page 3, rows 40 to 59 are shown. Each
            ' row is projected to an object with ID, Title and ShowOrder for the grid.
            specialList.DataSource = contents.Rows.Cast(Of DataRow)().Skip((specialPage.CurrentPageIndex - 1) * specialPage.PageSize).Take(specialPage.PageSize).Select(Function(r) New With {.ID = r("ID"), .Title = r("Title"), .ShowOrder = r("ShowOrder")}).ToList()
            specialList.DataBind()
        End Sub

        Protected Sub specialList_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            ' The title is HTML-encoded before it becomes link text, and the row's ID goes to the
            ' delete button as its argument for RowCommand.
            CType(e.Row.FindControl("HyperLinkTitle"), HyperLink).Text = HttpUtility.HtmlEncode(DataBinder.Eval(e.Row.DataItem, "Title"))
            CType(e.Row.FindControl("btnDel"), LinkButton).CommandArgument = DataBinder.Eval(e.Row.DataItem, "ID").ToString()
        End Sub

        Protected Sub specialList_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            ' Only DelItem is handled; its argument is the ID set in RowDataBound.
            If e.CommandName = "DelItem" Then
                Bll.DeleteContent(CInt(e.CommandArgument))
                Bind()
            End If
        End Sub

        Protected Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("specialcontentlist.aspx?specialId=" & hiddenSpecialId.Value & "&key=" & Server.UrlEncode(txtSearch.Text))
        End Sub

        Protected Sub linMoveAll_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Removes the topic's content by the topic id, then rebinds to show what remains.
            Bll.DeleteContents(CInt(hiddenSpecialId.Value))
            Bind()
        End Sub

        Protected Sub specialPage_PageChanging(ByVal src As Object, ByVal e As Wuqi.Webdiyer.PageChangingEventArgs)
            Bind()
        End Sub

    End Class

End Namespace
