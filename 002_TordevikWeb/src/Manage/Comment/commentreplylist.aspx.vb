Namespace Manage.Comment

    ''' <summary>~/admin/Comment/commentreplylist.aspx?commentId=N: the replies to a comment, worked as the comments are.</summary>
    Public Class commentreplylist
        Inherits commentlist

        Protected WithEvents HyperLinkBack As HyperLink

        Protected Overrides Sub BindComments()
            HyperLinkBack.NavigateUrl = "commentlist.aspx"
            Repeater1.DataSource = New Tordevik.DAL.CommentBll().GetList(Val(Request.QueryString("commentId")), 0, "", -1, False)
            Repeater1.DataBind()
        End Sub

    End Class

End Namespace
