' Add and edit pages for a single-page column, built on a shared form that adds two fields: a
' yes/no radio list for IsListDynamicView and the page's HTML file name. ShowNode and ReadNode
' call the base first and then handle these two fields. The add page shows a blank node under the
' query's parentId on first load, and on OK saves a new node with ColumnType 2 and the typed code.
' The edit page shows the queried node through ShowQueried, and on OK saves the stored node found
' by columnId.
Namespace Manage.Column

    ''' <summary>What the add and edit pages of a single-page column share: how its page is shown and its file name.</summary>
    Public MustInherit Class singlecolumnform
        Inherits columnform

        Protected WithEvents Button3 As Tordevik.Control.Button
        Protected WithEvents Button4 As Tordevik.Control.Button
        Protected WithEvents ScriptManagerProxy2 As ScriptManagerProxy
        Protected WithEvents rblIsListDynamicView As RadioButtonList
        Protected WithEvents txtColumnHtmlPageName As TextBox

        Protected Overrides Sub ShowNode(ByVal node As Tordevik.Entity.Node)
            MyBase.ShowNode(node)
            ' True maps to "1" and False to "0"; the radio list's items must carry these values.
            rblIsListDynamicView.SelectedValue = If(node.IsListDynamicView, "1", "0")
            txtColumnHtmlPageName.Text = node.ColumnHtmlPageName
        End Sub

        Protected Overrides Sub ReadNode(ByVal node As Tordevik.Entity.Node)
            MyBase.ReadNode(node)
            ' Any value except "0" reads as True. That includes the empty string when nothing is
            ' selected.
            node.IsListDynamicView = rblIsListDynamicView.SelectedValue <> "0"
            node.ColumnHtmlPageName = txtColumnHtmlPageName.Text.Trim()
        End Sub

    End Class

    Public Class singlecolumnadd
        Inherits singlecolumnform

        Protected WithEvents ValidatorContainer3 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents txtColumnCode As TextBox
        Protected WithEvents txtColumnCodeTip As HtmlGenericControl

        Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then ShowNode(New Tordevik.Entity.Node With {.ParentId = CInt(Val(Request.QueryString("parentId")))})
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' ColumnType 2 marks the single-page pages; the link pages use 1. The code is trimmed
            ' before it is saved.
            If Page.IsValid Then SaveNode(New Tordevik.Entity.Node With {.ColumnType = 2, .ColumnCode = txtColumnCode.Text.Trim()})
        End Sub

    End Class

    Public Class singlecolumnedit
        Inherits singlecolumnform

        Protected WithEvents txtColumnCode As Label

        Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then ShowQueried(txtColumnCode)
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' This passes the stored node fetched by columnId, not a new one, so ColumnType and
            ' ColumnCode are left as stored.
            If Page.IsValid Then SaveNode(New Tordevik.DAL.NodeBll().GetNode(CInt(Val(Request.QueryString("columnId")))))
        End Sub

    End Class

End Namespace
