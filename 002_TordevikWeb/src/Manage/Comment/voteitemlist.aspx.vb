' List of the items in one comment vote group, named by the query's groupId, on News.ItemList over
' the VoteItems store. BindItems is overridden to show the group's name, point the add link at
' that group, and bind only items whose GroupId matches. Deleting removes an item by its grid data
' key and rebinds. Each data row gets its edit link and an encoded yes/no for IsEnable.
Namespace Manage.Comment

    ''' <summary>~/admin/Comment/voteitemlist.aspx?groupId=N: the items of a comment vote group.</summary>
    Partial Public Class voteitemlist
        Inherits News.ItemList

        Private ReadOnly Property GroupId As Integer
            Get
                ' This is read from the query each time and never stored; a missing or non-numeric
                ' groupId gives 0.
                Return Val(Request.QueryString("groupId"))
            End Get
        End Property

        Protected Overrides ReadOnly Property Items As Tordevik.DAL.NewsItemBll
            Get
                Return Tordevik.DAL.NewsItemBll.VoteItems
            End Get
        End Property

        Protected Overrides ReadOnly Property Grid As GridView
            Get
                Return GridView1
            End Get
        End Property

        Protected Overrides ReadOnly Property EditUrl As String
            Get
                Return "editvoteitem.aspx?itemId="
            End Get
        End Property

        Protected Overrides Sub BindItems()
            Dim group As DataRow = Tordevik.DAL.NewsItemBll.VoteGroups.GetItem(GroupId)
            ' An unknown group leaves the name literal unchanged but still lists items for that
            ' id.
            If group IsNot Nothing Then LiteralGroupName.Text = Server.HtmlEncode(group("GroupName"))
            HyperLinkAdd.NavigateUrl = "addvoteitem.aspx?groupId=" & GroupId
            ' Only items whose GroupId column equals the query's id are bound.
            GridView1.DataSource = Items.GetListOf("GroupId", GroupId)
            GridView1.DataBind()
        End Sub

        ''' <summary>The rows' Delete command goes on to <see cref="GridView1_RowDeleting"/>.</summary>
        Protected Sub GridView1_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
        End Sub

        Private Sub GridView1_RowDeleting(ByVal sender As Object, ByVal e As GridViewDeleteEventArgs) Handles GridView1.RowDeleting
            ' The data key at the row index is the item id; the rebind runs through the overridden
            ' BindItems.
            Items.Delete(CInt(GridView1.DataKeys(e.RowIndex).Value))
            BindItems()
        End Sub

        Protected Sub GridView1_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            OnRowDataBound(e, "HyperLinkEdit", Nothing)
            ' IsEnable is shown as "是" (yes) or "否" (no).
            CType(e.Row.FindControl("LiteralEnable"), Literal).Text = If(CBool(DataBinder.Eval(e.Row.DataItem, "IsEnable")), "是", "否")
        End Sub

    End Class

End Namespace
