Namespace Manage.Dialog

    ''' <summary>~/admin/Dialog/selectnewssource.aspx: the dialog of the article pages that lists the news sources to choose from; each
    ''' link carries the name in its title, which the article page's getValueSource(link) reads.</summary>
    Public Class selectnewssource
        Inherits Base

        Protected WithEvents sourceList As DataList

        Private Sub selectnewssource_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            sourceList.DataSource = Tordevik.DAL.NewsItemBll.Sources.GetList("SourceName")
            sourceList.DataBind()
        End Sub

        Protected Sub sourceList_ItemDataBound(ByVal sender As Object, ByVal e As DataListItemEventArgs)
            If e.Item.ItemType <> ListItemType.Item AndAlso e.Item.ItemType <> ListItemType.AlternatingItem Then Return
            Dim link As LinkButton = CType(e.Item.FindControl("linkBtnSource"), LinkButton)
            link.Text = Server.HtmlEncode(DataBinder.Eval(e.Item.DataItem, "SourceName"))
            link.ToolTip = DataBinder.Eval(e.Item.DataItem, "SourceName")
        End Sub

    End Class

End Namespace
