' Lists the news tags in a grid through the ItemList base class, which gets the tags' data object,
' this grid and the prefix of the edit page's address. Row events are passed on to the base class.
' BindItems is overridden so that the tags come sorted by weight.
Namespace Manage.News

    ''' <summary>~/admin/News/newstaglist.aspx: the news tags (keywords), by weight.</summary>
    Public Class newstaglist
        Inherits ItemList

        Protected WithEvents addTag As HtmlAnchor
        Protected WithEvents btnDelete As LinkButton
        Protected WithEvents grdTags As Global.Tordevik.Control.GridView

        Protected Overrides ReadOnly Property Items As Tordevik.DAL.NewsItemBll
            Get
                Return Tordevik.DAL.NewsItemBll.Tags
            End Get
        End Property

        Protected Overrides ReadOnly Property Grid As GridView
            Get
                Return grdTags
            End Get
        End Property

        Protected Overrides ReadOnly Property EditUrl As String
            Get
                Return "updatenewstag.aspx?tagId="
            End Get
        End Property

        Protected Sub grdTags_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            OnRowCommand(sender, e)
        End Sub

        Protected Sub grdTags_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType = DataControlRowType.DataRow Then OnRowDataBound(e, "hyperLinkEdit", "btnDel")
        End Sub

        Protected Overrides Sub BindItems()
            ' Sorts by ShowOrder, highest first, and breaks ties by the higher TagId. A tag with
            ' ShowOrder 5 comes above one with 2, and of two tags with ShowOrder 5, TagId 9 comes
            ' above TagId 4.
            grdTags.DataSource = Items.GetList("ShowOrder DESC, TagId DESC")
            grdTags.DataBind()
        End Sub

    End Class

End Namespace
