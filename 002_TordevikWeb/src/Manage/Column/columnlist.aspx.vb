' Shows every column as an indented tree, whose checkbox-and-link markup is built by hand in the
' repeater. The enable, disable and delete buttons apply their action to the ids in hiddenIds
' through NodeBll, then rebind the tree so it shows the result.
Namespace Manage.Column

    ''' <summary>The columns as a tree; the checked ones (their ids in hiddenIds) are enabled, disabled or deleted.</summary>
    Public Class columnlist
        Inherits Base

        Protected WithEvents LinkButtonDelete As LinkButton
        Protected WithEvents addSingleColumn As HtmlAnchor
        Protected WithEvents addTransColumn As HtmlAnchor
        Protected WithEvents btnDelete As LinkButton
        Protected WithEvents btnEnable As LinkButton
        Protected WithEvents btnUnEnable As LinkButton
        Protected WithEvents columnrepeater As Repeater
        Protected WithEvents hiddenIds As HtmlInputHidden
        Protected WithEvents linkAddColumn As HtmlAnchor
        Protected WithEvents linkAddLinkColumn As HtmlAnchor
        Protected WithEvents linkMergeColumn As HtmlAnchor

        ''' <summary>
        ''' Indexed by node.ColumnType, so type 0 opens generalcolumnedit.aspx, 1
        ''' linkcolumnedit.aspx and 2 singlecolumnedit.aspx; a column's type must be 0, 1 or 2.
        ''' </summary>
        Private Shared ReadOnly EditPages As String() = {"generalcolumnedit.aspx", "linkcolumnedit.aspx", "singlecolumnedit.aspx"}

        Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' Only the first request binds here; every action binds again after it runs.
            If Not IsPostBack Then Bind()
        End Sub

        Private Sub Bind()
            columnrepeater.DataSource = New Tordevik.DAL.NodeBll().List()
            columnrepeater.DataBind()
        End Sub

        Protected Sub columnrepeater_ItemDataBound(ByVal sender As Object, ByVal e As RepeaterItemEventArgs)
            ' Items with no Node behind them give Nothing here and are left as they are.
            Dim node As Tordevik.Entity.Node = TryCast(e.Item.DataItem, Tordevik.Entity.Node)
            If node Is Nothing Then Return
            ' The label's text is raw HTML, so only the column name is HTML-encoded. Indentation
            ' is two full-width spaces per depth level, e.g. depth 2 gives four. The add-child
            ' link passes the column's id as parentId.
            CType(e.Item.FindControl("LabelColumnName"), Label).Text = String.Format(
                "<input type=""checkbox"" name=""columnId"" value=""{0}"" /> {1}<a href=""{2}?columnId={0}"">{3}</a>{4} <a href=""../Dialog/selectcolumntype.aspx?parentId={0}"">添加子栏目</a><br />",
                node.ColumnId, New String("　"c, node.Depth * 2), EditPages(node.ColumnType), HttpUtility.HtmlEncode(node.ColumnName), If(node.IsEnable, "", " (停用)"))
        End Sub

        Protected Sub btnEnable_Click(ByVal sender As Object, ByVal e As EventArgs)
            Call New Tordevik.DAL.NodeBll().SetEnable(hiddenIds.Value, True)
            ' Without this rebind the tree would still show the state from before the change.
            Bind()
        End Sub

        Protected Sub btnUnEnable_Click(ByVal sender As Object, ByVal e As EventArgs)
            Call New Tordevik.DAL.NodeBll().SetEnable(hiddenIds.Value, False)
            Bind()
        End Sub

        Protected Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs)
            Call New Tordevik.DAL.NodeBll().Delete(hiddenIds.Value)
            Bind()
        End Sub

        Protected Sub LinkButtonDelete_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' The second delete button shares the first one's handler, so both behave alike.
            btnDelete_Click(sender, e)
        End Sub

    End Class

End Namespace
