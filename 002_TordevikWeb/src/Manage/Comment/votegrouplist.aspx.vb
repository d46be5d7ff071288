' List of comment vote groups on News.ItemList, which the overridden properties point at the
' VoteGroups store, GridView1 and the edit URL prefix. Each load sets the add link. Deleting a row
' removes the group by its grid data key and rebinds. Each data row gets its edit link from
' OnRowDataBound and a link to the group's items.
Namespace Manage.Comment

    ''' <summary>~/admin/Comment/votegrouplist.aspx: the comments' vote groups.</summary>
    Public Class votegrouplist
        Inherits News.ItemList

        Protected WithEvents GridView1 As Global.Tordevik.Control.GridView
        Protected WithEvents HyperLinkAdd As HyperLink
        Protected WithEvents btnDelete As LinkButton

        Protected Overrides ReadOnly Property Items As Tordevik.DAL.NewsItemBll
            Get
                Return Tordevik.DAL.NewsItemBll.VoteGroups
            End Get
        End Property

        Protected Overrides ReadOnly Property Grid As GridView
            Get
                Return GridView1
            End Get
        End Property

        Protected Overrides ReadOnly Property EditUrl As String
            Get
                Return "editgroup.aspx?groupId="
            End Get
        End Property

        Private Sub votegrouplist_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' This runs on every load, postbacks included, so the add link is always set.
            HyperLinkAdd.NavigateUrl = "addgroup.aspx"
        End Sub

        ''' <summary>The rows' Delete command goes on to <see cref="GridView1_RowDeleting"/>.</summary>
        Protected Sub GridView1_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
        End Sub

        Private Sub GridView1_RowDeleting(ByVal sender As Object, ByVal e As GridViewDeleteEventArgs) Handles GridView1.RowDeleting
            ' The row index picks the data key, which is the group id. The grid is rebound so the
            ' deleted row disappears.
            Items.Delete(CInt(GridView1.DataKeys(e.RowIndex).Value))
            BindItems()
        End Sub

        Protected Sub GridView1_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            ' OnRowDataBound returns the row's id, which is reused here for the item-list link.
            Dim id As String = OnRowDataBound(e, "HyperLinkEdit", Nothing)
            CType(e.Row.FindControl("HyperLinkItemList"), HyperLink).NavigateUrl = "voteitemlist.aspx?groupId=" & id
        End Sub

    End Class

End Namespace
