' Lists the constants two levels deep. BindVariables loads every constant into all and binds only
' the top-level rows (ParentId = 0) to the repeater. For each bound item, repeater_ItemDataBound1
' builds that constant's row and its members' rows from the same table and writes them into the
' item's childs literal. A delete posts the id through HiddenFieldId and then rebinds.
Namespace Manage.variables

    ''' <summary>~/admin/variables/list.aspx: the templates' constants, each collection with its members, to edit, delete or (a collection) add to.</summary>
    Public Class list
        Inherits Base

        Protected WithEvents HiddenFieldId As HiddenField
        Protected WithEvents LinkButtonDel As LinkButton
        Protected WithEvents repeater As Repeater

        Private ReadOnly variables As New Tordevik.CMS.BaseModule.BLL.Variables()
        ''' <summary>
        ''' Only BindVariables sets this field, and the binding it starts reads it; on a postback it
        ''' is Nothing until BindVariables runs again.
        ''' </summary>
        Private all As DataTable

        Private Sub list_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then BindVariables()
        End Sub

        Private Sub BindVariables()
            all = variables.GetVariables()
            repeater.DataSource = all.Select("ParentId = 0")
            repeater.DataBind()
        End Sub

        ''' <summary>Writes the constant's row, and a collection's members' rows after it.</summary>
        Protected Sub repeater_ItemDataBound1(ByVal sender As Object, ByVal e As RepeaterItemEventArgs)
            ' Header, footer and separator items carry no data row and are skipped.
            If e.Item.ItemType <> ListItemType.Item AndAlso e.Item.ItemType <> ListItemType.AlternatingItem Then Return
            Dim variable As DataRow = e.Item.DataItem
            Dim rows As New StringBuilder(Row(variable, ""))
            ' Members come from the table already in memory: for a constant with VariableId 5,
            ' each row with ParentId 5 follows its own row, and members of members are not shown.
            For Each member As DataRow In all.Select("ParentId = " & variable("VariableId"))
                rows.Append(Row(member, "└ "))
            Next
            CType(e.Item.FindControl("childs"), Literal).Text = rows.ToString()
        End Sub

        Private Function Row(ByVal variable As DataRow, ByVal indent As String) As String
            Dim id As Object = variable("VariableId")
            ' Name and description are HTML-encoded, while the id goes into the links and the
            ' del(...) call as it stands.
            Return "<tr><td>" & indent & Server.HtmlEncode(variable("VariableName")) & "</td><td>" & If(variable("IsParent"), "集合常量", "字符常量") & "</td><td>" &
                Server.HtmlEncode(variable("Description")) & "</td><td>" &
                If(variable("IsParent"), "<a href=""add.aspx?parentId=" & id & """>新增子常量</a> ", "") &
                "<a href=""edit.aspx?id=" & id & """>编辑</a> <a href=""javascript:void(0);"" onclick=""del(" & id & ");"">删除</a></td></tr>"
        End Function

        Protected Sub btnDel_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' The id arrives through the hidden field; the list is reloaded afterwards so the
            ' deleted row disappears.
            variables.Delete(Val(HiddenFieldId.Value))
            BindVariables()
        End Sub

    End Class

End Namespace
