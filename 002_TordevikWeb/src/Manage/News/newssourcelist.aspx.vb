' Lists the news sources in a grid through the ItemList base class, which gets the sources' data
' object, this grid and the prefix of the edit page's address. Row commands go straight to the
' base class. Each data row also gets its edit link and delete button wired by the base class, and
' its name written out as encoded text.
Namespace Manage.News

    ''' <summary>~/admin/News/newssourcelist.aspx: the news sources.</summary>
    Public Class newssourcelist
        Inherits ItemList

        Protected WithEvents addnewsource As HtmlAnchor
        Protected WithEvents btnDelete As LinkButton
        Protected WithEvents grdSource As Global.Tordevik.Control.GridView

        Protected Overrides ReadOnly Property Items As Tordevik.DAL.NewsItemBll
            Get
                Return Tordevik.DAL.NewsItemBll.Sources
            End Get
        End Property

        Protected Overrides ReadOnly Property Grid As GridView
            Get
                Return grdSource
            End Get
        End Property

        Protected Overrides ReadOnly Property EditUrl As String
            Get
                Return "updatenewssource.aspx?sourceId="
            End Get
        End Property

        Protected Sub grdSource_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            OnRowCommand(sender, e)
        End Sub

        Protected Sub grdSource_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            ' Only data rows hold the hyperLinkUpdate, btnDel and literalName controls, so every
            ' other row type returns here.
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            OnRowDataBound(e, "hyperLinkUpdate", "btnDel")
            ' A Literal writes its text as raw markup, so the name is HTML-encoded first; a source
            ' named a<b> shows as text and does not open a tag.
            CType(e.Row.FindControl("literalName"), Literal).Text = Server.HtmlEncode(DataBinder.Eval(e.Row.DataItem, "SourceName"))
        End Sub

    End Class

End Namespace
