' Lists the book properties with edit links. It deletes them one at a time through the grid's
' DelItem command, or all checked rows at once through btnDelete. The grid is bound on the first
' request and rebound after every delete, since on other postbacks it keeps its rows from
' ViewState.
Namespace Manage.ebook

    ''' <summary>~/admin/ebook/propertieslist.aspx: the properties that a book may be given.</summary>
    Public Class propertieslist
        Inherits Base

        Protected WithEvents addProperties As HtmlAnchor
        Protected WithEvents btnDelete As LinkButton
        Protected WithEvents grdProperties As Tordevik.Control.GridView

        Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then Bind()
        End Sub

        Private Sub Bind()
            grdProperties.DataSource = Tordevik.DAL.EbookBll.Properties.GetList()
            grdProperties.DataBind()
        End Sub

        Protected Sub grdProperties_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            Dim id As String = CType(e.Row.DataItem, DataRowView)("PropertyId").ToString()
            CType(e.Row.FindControl("hyperLinkEdit"), HyperLink).NavigateUrl = "updateproperties.aspx?propertyId=" & id & "&returnUrl=propertieslist.aspx"
            ' The row's id rides on the delete button so that grdProperties_RowCommand can read it
            ' back.
            CType(e.Row.FindControl("btnDel"), LinkButton).CommandArgument = id
        End Sub

        Protected Sub grdProperties_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            ' Any other command name is ignored.
            If e.CommandName <> "DelItem" Then Return
            Tordevik.DAL.EbookBll.Properties.Delete(CInt(e.CommandArgument))
            Bind()
        End Sub

        Protected Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Each key from CheckedKeys is deleted on its own, and the grid is rebound once at the
            ' end.
            For Each key As Object In CheckedKeys(grdProperties)
                Tordevik.DAL.EbookBll.Properties.Delete(CInt(key))
            Next
            Bind()
        End Sub

    End Class

End Namespace
