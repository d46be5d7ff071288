' Lists the operations of the menu row named by moduleId and lets the user add, edit or delete
' them. Load checks that the row exists, fills the heading and the link back to the admin or front
' menu list, then binds. Row binding puts each operation's id on its edit and delete buttons, and
' the row command handler reads it back. Deletes rebind the grid so it shows what is left.
Namespace Manage.[Module]

    ''' <summary>~/admin/Menu/menuoperationlist.aspx?moduleId=ID: the menu row's operations; add, edit, delete (one or the checked ones).</summary>
    Public Class menuoperationlist
        Inherits Base

        Protected WithEvents HiddenFieldModuleGuid As HiddenField
        Protected WithEvents btnAdd As LinkButton
        Protected WithEvents btnDelete As LinkButton
        Protected WithEvents menuList As HtmlAnchor
        Protected WithEvents menuOperation As GridView
        Protected WithEvents showMenuName As HtmlGenericControl
        Protected WithEvents showMsg As Label

        Private ReadOnly operations As New Tordevik.MembershipModule.BLL.ModuleOperations()

        Private ReadOnly Property ModuleId As Integer
            Get
                ' Val gives 0 for a missing or non-numeric id.
                Return Val(Request.QueryString("moduleId"))
            End Get
        End Property

        Private Sub menuoperationlist_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' Only the first load fills the heading and the grid; on postbacks the grid keeps its
            ' posted state for the handlers.
            If IsPostBack Then Return
            Dim row As DataRow = New Tordevik.MembershipModule.BLL.Modules().GetModule(ModuleId)
            ' An unknown id sends the user to the admin menu list; Redirect ends the response, so
            ' the row is not read.
            If row Is Nothing Then Response.Redirect("adminmenulist.aspx")
            showMenuName.InnerText = row("ModuleName")
            ' The back link goes to the admin menu list when IsAdminModule is true, otherwise to
            ' the front menu list.
            menuList.HRef = If(row("IsAdminModule"), "adminmenulist.aspx", "usermenulist.aspx")
            HiddenFieldModuleGuid.Value = row("ResGuid")
            Bind()
        End Sub

        Private Sub Bind()
            menuOperation.DataSource = operations.GetOperations(ModuleId)
            menuOperation.DataBind()
        End Sub

        Protected Sub menuOperation_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            Dim row As DataRowView = e.Row.DataItem
            ' The name is HTML-encoded and links to the operation's info page; the id is inserted
            ' as stored.
            CType(e.Row.FindControl("labOperationName"), Literal).Text = String.Format("<a href=""menuoperationinfo.aspx?operationId={0}"">{1}</a>", row("OperationId"), Server.HtmlEncode(row("OperationName")))
            CType(e.Row.FindControl("labDescription"), Literal).Text = Server.HtmlEncode(row("Description"))
            CType(e.Row.FindControl("HiddenFieldCode"), HiddenField).Value = row("OperationCode")
            ' Edit and delete carry the same OperationId; menuOperation_RowCommand tells them
            ' apart by command name.
            CType(e.Row.FindControl("btnEdit"), LinkButton).CommandArgument = row("OperationId")
            CType(e.Row.FindControl("btnDel"), LinkButton).CommandArgument = row("OperationId")
        End Sub

        Protected Sub menuOperation_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            Select Case e.CommandName
                Case "EditItem"
                    ' Editing leaves this page, so no rebind is needed.
                    Response.Redirect("updatemoduleoperation.aspx?operationId=" & e.CommandArgument)
                Case "DelItem"
                    ' Deleting stays on this page, so the grid is rebound to drop the row.
                    operations.DeleteOperation(e.CommandArgument)
                    Bind()
            End Select
        End Sub

        Protected Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Each checked key is deleted on its own, then the grid is bound once.
            For Each key As Object In CheckedKeys(menuOperation)
                operations.DeleteOperation(key)
            Next
            Bind()
        End Sub

        Protected Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' The add page returns to this list using the same moduleId.
            Response.Redirect("addmoduleoperation.aspx?moduleId=" & ModuleId)
        End Sub

    End Class

End Namespace
