' Add and edit pages for a link column, built on a shared form that copies the node's UrlAddress
' to and from a text box. ShowNode and ReadNode each call the base class first, so the shared
' column fields are handled before the address. On first load the add page shows a blank node
' under the parentId from the query string. On OK it saves a new node with ColumnType 1 and the
' code that was typed in. The edit page calls ShowQueried with its code label, and on OK saves the
' stored node found by columnId.
Namespace Manage.Column

    ''' <summary>What the add and edit pages of a link column share: its address.</summary>
    Public MustInherit Class linkcolumnform
        Inherits columnform

        Protected WithEvents Button7 As Tordevik.Control.Button
        Protected WithEvents Button8 As Tordevik.Control.Button
        Protected WithEvents ValidatorContainer4 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents txtUrlAddress As TextBox
        Protected WithEvents txtUrlAddressTip As HtmlGenericControl

        Protected Overrides Sub ShowNode(ByVal node As Tordevik.Entity.Node)
            MyBase.ShowNode(node)
            ' The address is the only field this form adds to what the base shows.
            txtUrlAddress.Text = node.UrlAddress
        End Sub

        Protected Overrides Sub ReadNode(ByVal node As Tordevik.Entity.Node)
            MyBase.ReadNode(node)
            ' The address is trimmed before it is written into the caller's node.
            node.UrlAddress = txtUrlAddress.Text.Trim()
        End Sub

    End Class

    Public Class linkcolumnadd
        Inherits linkcolumnform

        Protected WithEvents ScriptManagerProxy1 As ScriptManagerProxy
        Protected WithEvents ScriptManagerProxy2 As ScriptManagerProxy
        Protected WithEvents ValidatorContainer3 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents txtColumnCode As TextBox
        Protected WithEvents txtColumnCodeTip As HtmlGenericControl

        Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' This runs only on the first GET, so a postback keeps what the user typed. Val reads
            ' the leading number, so a missing or non-numeric parentId gives ParentId 0, and
            ' "12abc" gives 12.
            If Not IsPostBack Then ShowNode(New Tordevik.Entity.Node With {.ParentId = CInt(Val(Request.QueryString("parentId")))})
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' ColumnType 1 is what the link pages give a new node; the single-page pages use 2.
            If Page.IsValid Then SaveNode(New Tordevik.Entity.Node With {.ColumnType = 1, .ColumnCode = txtColumnCode.Text.Trim()})
        End Sub

    End Class

    Public Class linkcolumnedit
        Inherits linkcolumnform

        Protected WithEvents txtColumnCode As Label

        Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then ShowQueried(txtColumnCode)
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Unlike the add page, this passes the stored node fetched by columnId and sets no
            ' ColumnType or ColumnCode on it. A missing columnId reads as 0 through Val.
            If Page.IsValid Then SaveNode(New Tordevik.DAL.NodeBll().GetNode(CInt(Val(Request.QueryString("columnId")))))
        End Sub

    End Class

End Namespace
