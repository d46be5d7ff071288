' Lists the news properties in a grid by filling in what the ItemList base class asks for: the
' data object to read, the grid to bind and the prefix of the edit page's address. The grid's row
' events are passed on to the base class, which receives the ids of each row's edit link and
' delete button.
Namespace Manage.News

    ''' <summary>~/admin/News/newspropertieslist.aspx: the news properties.</summary>
    Public Class newspropertieslist
        Inherits ItemList

        Protected WithEvents addNewsProperties As HtmlAnchor
        Protected WithEvents btnDelete As LinkButton
        Protected WithEvents grdProperties As Global.Tordevik.Control.GridView

        Protected Overrides ReadOnly Property Items As Tordevik.DAL.NewsItemBll
            Get
                Return Tordevik.DAL.NewsItemBll.Properties
            End Get
        End Property

        Protected Overrides ReadOnly Property Grid As GridView
            Get
                Return grdProperties
            End Get
        End Property

        Protected Overrides ReadOnly Property EditUrl As String
            Get
                Return "updatenewsproperties.aspx?propertyId="
            End Get
        End Property

        Protected Sub grdProperties_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            OnRowCommand(sender, e)
        End Sub

        Protected Sub grdProperties_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            ' Header, footer and pager rows are skipped, so the base class looks for hyperLinkEdit
            ' and btnDel only in data rows.
            If e.Row.RowType = DataControlRowType.DataRow Then OnRowDataBound(e, "hyperLinkEdit", "btnDel")
        End Sub

    End Class

End Namespace
