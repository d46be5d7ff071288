' Lists the fields of one form schema, named by the schemaId query value, and lets them be
' filtered by name and deleted one by one or in bulk. On the first GET the schema row is loaded,
' and a missing schema shows a message pointing back to schemalist.aspx, leaving the grid unbound.
' Every later bind goes through Bind, which reads the schema id and the current search text again,
' so search, row delete and bulk delete all end by rebinding.
Namespace Manage.PersonalizedForm

    ''' <summary>~/admin/PersonalizedForm/itemlist.aspx?schemaId=N: the fields of form schema N, searched by name.</summary>
    Public Class itemlist
        Inherits Base

        Protected WithEvents PersonalizedFormItemGrid As GridView
        Protected WithEvents btnDelClass As LinkButton
        Protected WithEvents btnSearch As Button
        Protected WithEvents linkItemAdd As HtmlAnchor
        Protected WithEvents showSchemaName As HtmlGenericControl
        Protected WithEvents txtSearch As TextBox

        ''' <summary>Whether the user may edit fields (holds the right of itemedit.aspx).</summary>
        Protected ReadOnly Property checkItemManage As Boolean
            Get
                ' A new Modules object is built on every read, so each use checks the current
                ' user's right against the itemedit.aspx path again.
                Return New Tordevik.MembershipModule.BLL.Modules().HasRight(CurrentUser.UserId, "PersonalizedForm/itemedit.aspx")
            End Get
        End Property

        Private Sub itemlist_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' This is set before the postback check, so the add link carries the schema id on
            ' every request, with 0 as GetInt's fallback.
            linkItemAdd.HRef = "itemadd.aspx?schemaId=" & GetInt("schemaId", 0)
            If IsPostBack Then Return
            Dim schema As DataRow = New Tordevik.DAL.FormBll().GetSchema(GetInt("schemaId", 0))
            If schema Is Nothing Then
                ShowMessage("字段管理", "该表单不存在。", "schemalist.aspx")
                Return
            End If
            showSchemaName.InnerText = schema("SchemaName")
            Bind()
        End Sub

        Private Sub Bind()
            PersonalizedFormItemGrid.DataSource = New Tordevik.DAL.FormBll().GetFields(GetInt("schemaId", 0), txtSearch.Text)
            PersonalizedFormItemGrid.DataBind()
        End Sub

        Protected Sub ShortcutGrid_RowCreated(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
        End Sub

        Protected Sub menuOperation_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            Dim name As String = CType(e.Row.DataItem, DataRowView)("FieldName").ToString()
            ' Fields are keyed by name, not by id: both delete buttons carry the field name, which
            ' ShortcutGrid_RowCommand passes to DeleteField together with the schema id.
            CType(e.Row.FindControl("delBtn"), LinkButton).CommandArgument = name
            CType(e.Row.FindControl("btnDeltwo"), LinkButton).CommandArgument = name
        End Sub

        Protected Sub ShortcutGrid_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            If e.CommandName <> "deleteClass" Then Return
            Call New Tordevik.DAL.FormBll().DeleteField(GetInt("schemaId", 0), CStr(e.CommandArgument))
            Bind()
        End Sub

        Protected Sub btnDelClass_Click(ByVal sender As Object, ByVal e As EventArgs)
            For Each key As Object In CheckedKeys(PersonalizedFormItemGrid)
                Call New Tordevik.DAL.FormBll().DeleteField(GetInt("schemaId", 0), CStr(key))
            Next
            Bind()
        End Sub

        Protected Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs)
            Bind()
        End Sub

    End Class

End Namespace
