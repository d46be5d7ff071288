Namespace Manage.Dialog

    ''' <summary>~/admin/Dialog/selectnewsauthor.aspx: the dialog of the article pages that lists the news authors to choose from; each
    ''' link carries the name in its title, which the article page's getValueAuthor(link) reads.</summary>
    Public Class selectnewsauthor
        Inherits Base

        Protected WithEvents authorList As DataList

        Private Sub selectnewsauthor_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            authorList.DataSource = Tordevik.DAL.NewsItemBll.Authors.GetList("AuthorName")
            authorList.DataBind()
        End Sub

        Protected Sub authorList_ItemDataBound(ByVal sender As Object, ByVal e As DataListItemEventArgs)
            If e.Item.ItemType <> ListItemType.Item AndAlso e.Item.ItemType <> ListItemType.AlternatingItem Then Return
            Dim link As LinkButton = CType(e.Item.FindControl("linkBtnAuthor"), LinkButton)
            link.Text = Server.HtmlEncode(DataBinder.Eval(e.Item.DataItem, "AuthorName"))
            link.ToolTip = DataBinder.Eval(e.Item.DataItem, "AuthorName")
        End Sub

    End Class

End Namespace
