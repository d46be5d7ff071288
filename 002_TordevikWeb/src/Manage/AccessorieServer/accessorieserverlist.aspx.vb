' Shows the attachment places in a grid and deletes them, either from a row's own button or all
' ticked rows at once. Every delete goes through AccessorieServerBll.DeleteServer and then rebinds
' from a fresh GetServers query, so the grid shows the table as it is after the change. Editing is
' a plain link to the update page, built in RowDataBound.
Namespace Manage.AccessoriesServer

    ''' <summary>~/admin/AccessorieServer/accessorieserverlist.aspx: the places attachments are kept; deleted one by one or the ticked ones.</summary>
    Public Class serverlist
        Inherits Base

        Protected WithEvents AccessorieServerAdd As HtmlAnchor
        Protected WithEvents btnDelete As LinkButton
        Protected WithEvents grdAccessorieServers As Tordevik.Control.GridView

        Private Sub serverlist_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' On postbacks the delete handlers do their own rebinding after they change the table.
            If Not IsPostBack Then BindServers()
        End Sub

        Private Sub BindServers()
            grdAccessorieServers.DataSource = New Tordevik.DAL.AccessorieServerBll().GetServers()
            grdAccessorieServers.DataBind()
        End Sub

        Protected Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' CheckedKeys yields a key for each ticked row, and each key is converted to an
            ' Integer ServerId and deleted through its own BLL instance.
            For Each key As Object In CheckedKeys(grdAccessorieServers)
                Call New Tordevik.DAL.AccessorieServerBll().DeleteServer(CInt(key))
            Next
            BindServers()
        End Sub

        Protected Sub grdAccessorieServers_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            If e.CommandName = "DelItem" Then
                Call New Tordevik.DAL.AccessorieServerBll().DeleteServer(CInt(e.CommandArgument))
                BindServers()
            End If
        End Sub

        Protected Sub grdAccessorieServers_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            ' Header, footer and pager rows have no data item, so they are skipped.
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            Dim place As DataRowView = CType(e.Row.DataItem, DataRowView)
            ' The name link and the edit link share this URL.
            Dim update As String = "updateaccessorieserver.aspx?id=" & place("ServerId").ToString()
            With CType(e.Row.FindControl("hyperLinkNameLinkUpdate"), HyperLink)
                .Text = Server.HtmlEncode(CStr(place("ServerName")))
                .NavigateUrl = update
            End With
            ' IsDefault is shown as a Chinese yes or no.
            CType(e.Row.FindControl("LiteralIsDefault"), Literal).Text = If(CBool(place("IsDefault")), "是", "否")
            CType(e.Row.FindControl("hyperLinkUpdate"), HyperLink).NavigateUrl = update
            ' The id is stored as text in the command argument, and RowCommand turns it back into
            ' a number with CInt.
            CType(e.Row.FindControl("btnDel"), LinkButton).CommandArgument = place("ServerId").ToString()
        End Sub

    End Class

End Namespace
