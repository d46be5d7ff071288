' Edit page for an item in a comment vote group, and the base of its add page, built on
' News.ItemEdit over the VoteItems store. The group id lives in ViewState, so ListUrl can still
' build the way back after a postback. On the first GET, ShowItem sets the group id for an
' existing item, while a new item (ItemId 0) takes it from the query string. ShowGroup then links
' to that group's item list. ReadItem writes the group id back with the other fields.
Namespace Manage.Comment

    ''' <summary>~/admin/Comment/editvoteitem.aspx?itemId=N: edits an item of a comment vote group; base of the page that adds one.</summary>
    Partial Public Class editvoteitem
        Inherits News.ItemEdit

        ''' <summary>The group whose items the page goes back to.</summary>
        Protected Property GroupId As Integer
            Get
                ' Before anything is stored, ViewState returns Nothing and CInt turns that into 0.
                Return CInt(ViewState("GroupId"))
            End Get
            Set(ByVal value As Integer)
                ViewState("GroupId") = value
            End Set
        End Property

        Protected Overrides ReadOnly Property Items As Tordevik.DAL.NewsItemBll
            Get
                Return Tordevik.DAL.NewsItemBll.VoteItems
            End Get
        End Property

        Protected Overrides ReadOnly Property ListUrl As String
            Get
                ' GroupId must be set before this is read, or the link points to group 0.
                Return "voteitemlist.aspx?groupId=" & GroupId
            End Get
        End Property

        Protected Overrides ReadOnly Property IdName As String
            Get
                Return "itemId"
            End Get
        End Property

        ''' <summary>Runs after the item is shown: links back to the group's items.</summary>
        Private Sub ShowGroup(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            ' Only a new item reads the query; an existing item's group was already set by
            ' ShowItem. A missing groupId gives 0.
            If ItemId = 0 Then GroupId = Val(Request.QueryString("groupId"))
            Dim group As DataRow = Tordevik.DAL.NewsItemBll.VoteGroups.GetItem(GroupId)
            ' When the group is not found, the link keeps its markup text but still gets the URL.
            If group IsNot Nothing Then HyperLinkItem.Text = Server.HtmlEncode(group("GroupName"))
            HyperLinkItem.NavigateUrl = ListUrl
        End Sub

        Protected Overrides Sub ShowItem(ByVal item As DataRow)
            ' This sets the ViewState value that ListUrl and ReadItem use later.
            GroupId = item("GroupId")
            txtItemCode.Text = item("ItemCode").ToString()
            txtItemName.Text = item("ItemName").ToString()
            CheckBoxIsEnable.Checked = CBool(item("IsEnable"))
        End Sub

        Protected Overrides Function ReadItem() As Dictionary(Of String, Object)
            ' GroupId is always saved, so a new item is tied to its group and an edited one keeps
            ' it.
            Return New Dictionary(Of String, Object) From {{"GroupId", GroupId}, {"ItemCode", txtItemCode.Text}, {"ItemName", txtItemName.Text}, {"IsEnable", CheckBoxIsEnable.Checked}}
        End Function

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            btnSave_Click(sender, e)
        End Sub

    End Class

End Namespace
