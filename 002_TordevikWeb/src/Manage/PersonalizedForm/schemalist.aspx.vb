' Shows the form schemas, filtered by a name search, and gives each row links into the other
' schema pages plus delete actions. The grid is bound on the first GET and after each search or
' delete, always with the current search text, so a delete keeps the filter in place. Each row's
' links and delete arguments are built from its SchemaId during data binding.
Namespace Manage.PersonalizedForm

    ''' <summary>~/admin/PersonalizedForm/schemalist.aspx: the form schemas, searched by name, with links to their
    ''' fields, data, link and mailing.</summary>
    Public Class schemalist
        Inherits Base

        Protected WithEvents PersonalizedFormSchemaGrid As GridView
        Protected WithEvents ScriptManagerProxy1 As ScriptManagerProxy
        Protected WithEvents btnDelClass As LinkButton
        Protected WithEvents btnSearch As Button
        Protected WithEvents linkSchemaAdd As HtmlAnchor
        Protected WithEvents txtSearch As TextBox

        Private Sub schemalist_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then Bind()
        End Sub

        Private Sub Bind()
            PersonalizedFormSchemaGrid.DataSource = New Tordevik.DAL.FormBll().GetSchemas(txtSearch.Text)
            PersonalizedFormSchemaGrid.DataBind()
        End Sub

        Protected Sub menuOperation_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            ' Every link and both delete buttons in the row are keyed by this one id; the edit
            ' page is reachable from two controls.
            Dim id As String = CType(e.Row.DataItem, DataRowView)("SchemaId").ToString()
            CType(e.Row.FindControl("HyperLinkCall"), HyperLink).NavigateUrl = "../Dialog/getformlink.aspx?schemaId=" & id
            CType(e.Row.FindControl("HyperLinkEmail"), HyperLink).NavigateUrl = "../Dialog/sendform.aspx?schemaId=" & id
            CType(e.Row.FindControl("HyperLinkDataManage"), HyperLink).NavigateUrl = "datalist.aspx?schemaId=" & id
            CType(e.Row.FindControl("HyperLinkFieldManage"), HyperLink).NavigateUrl = "itemlist.aspx?schemaId=" & id
            CType(e.Row.FindControl("HyperLinkEdit"), HyperLink).NavigateUrl = "schemaedit.aspx?schemaId=" & id
            CType(e.Row.FindControl("HyperLinkEdit1"), HyperLink).NavigateUrl = "schemaedit.aspx?schemaId=" & id
            CType(e.Row.FindControl("delBtn"), LinkButton).CommandArgument = id
            CType(e.Row.FindControl("btnDeltwo"), LinkButton).CommandArgument = id
        End Sub

        Protected Sub ShortcutGrid_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            If e.CommandName <> "deleteClass" Then Return
            ' The argument is the SchemaId set in menuOperation_RowDataBound, converted to Integer
            ' here, unlike the field-name keys on the item list.
            Call New Tordevik.DAL.FormBll().DeleteSchema(CInt(e.CommandArgument))
            Bind()
        End Sub

        Protected Sub btnDelClass_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' The keys of the ticked rows are deleted one by one, each through a new FormBll, and
            ' the grid is rebound once afterwards.
            For Each key As Object In CheckedKeys(PersonalizedFormSchemaGrid)
                Call New Tordevik.DAL.FormBll().DeleteSchema(CInt(key))
            Next
            Bind()
        End Sub

        Protected Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs)
            Bind()
        End Sub

    End Class

End Namespace
