' Shows all categories, enabled or not, as an indented table. Page_Load rebuilds the list on every
' request. AddChildren walks the tree depth first from ParentId 0 into pairs of depth and row, and
' repeater_ItemDataBound turns each pair into one table row with add-child and edit links.
Namespace Manage.ebook

    ''' <summary>~/admin/ebook/categorylist.aspx: the book categories as a tree, a row a category.</summary>
    Public Class categorylist
        Inherits Base

        Protected WithEvents ScriptManagerProxy1 As ScriptManagerProxy
        Protected WithEvents linkAdd As HtmlAnchor
        Protected WithEvents repeater As Repeater

        Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Dim categories As DataTable = Tordevik.DAL.EbookBll.Categories.GetList()
            Dim rows As New List(Of KeyValuePair(Of Integer, DataRow))
            AddChildren(categories, 0, 0, rows)
            repeater.DataSource = rows
            repeater.DataBind()
        End Sub

        ''' <summary>Adds the children of category <paramref name="parentId"/> to <paramref name="rows"/>, each followed by its own,
        ''' with their depth in the tree.</summary>
        Private Shared Sub AddChildren(ByVal categories As DataTable, ByVal parentId As Integer, ByVal depth As Integer, ByVal rows As List(Of KeyValuePair(Of Integer, DataRow)))
            ' Rows are visited in ShowOrder, then CategoryId, order, each followed at once by its
            ' own children. For example, A (order 1) with child B, then C (order 2), gives (0,A),
            ' (1,B), (0,C). A row whose parent id matches no listed row is never reached.
            For Each row As DataRow In categories.Select("ParentId = " & parentId, "ShowOrder, CategoryId")
                rows.Add(New KeyValuePair(Of Integer, DataRow)(depth, row))
                AddChildren(categories, CInt(row("CategoryId")), depth + 1, rows)
            Next
        End Sub

        Private Sub repeater_ItemDataBound(ByVal sender As Object, ByVal e As RepeaterItemEventArgs) Handles repeater.ItemDataBound
            ' Header, footer and separator items carry no data, so they are skipped.
            If e.Item.ItemType <> ListItemType.Item AndAlso e.Item.ItemType <> ListItemType.AlternatingItem Then Return
            Dim item As KeyValuePair(Of Integer, DataRow) = CType(e.Item.DataItem, KeyValuePair(Of Integer, DataRow))
            Dim id As String = item.Value("CategoryId").ToString()
            ' Each depth level adds four non-breaking spaces. Only the name is encoded, since the
            ' other values are ids and numbers.
            CType(e.Item.FindControl("childs"), Literal).Text = "<tr><td>" & String.Concat(Enumerable.Repeat("&nbsp;&nbsp;&nbsp;&nbsp;", item.Key)) &
                Server.HtmlEncode(item.Value("CategoryName").ToString()) & "</td><td>" & item.Value("ShowOrder").ToString() & "</td><td>" &
                If(CBool(item.Value("IsEnable")), "启用", "停用") & "</td><td><a href=""categoryadd.aspx?parnetId=" & id & "&amp;returnUrl=categorylist.aspx"">新增子类别</a> " &
                "<a href=""categoryedit.aspx?categoryId=" & id & "&amp;returnUrl=categorylist.aspx"">修改</a></td></tr>"
        End Sub

    End Class

End Namespace
