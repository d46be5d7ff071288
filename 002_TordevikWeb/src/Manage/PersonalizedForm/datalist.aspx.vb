' Lists the data sent to a form schema, a page at a time, with one grid column for each field
' marked ShowInList. The columns are added at Init, before view state, so they exist on every
' request. On the first request the load handler handles a delete address, reads the schema, wires
' the add link and binds. Bind is also called after a page change and after clearing. Each row
' gets links to edit the row and to delete it, and the delete link comes back to this page.
Namespace Manage.PersonalizedForm

    ''' <summary>~/admin/PersonalizedForm/datalist.aspx?schemaId=N: the data sent to form schema N, a column a field shown
    ''' in the list; &amp;delete=M deletes data row M (the row's delete link).</summary>
    Public Class datalist
        Inherits Base

        Protected WithEvents ScriptManagerProxy1 As ScriptManagerProxy
        Protected WithEvents dataListPage As Wuqi.Webdiyer.AspNetPager
        Protected WithEvents grdNews As Tordevik.Control.GridView
        Protected WithEvents haperLinkAdd As HyperLink
        Protected WithEvents hiddenSchemaId As HiddenField
        Protected WithEvents linkBtnClear As LinkButton
        Protected WithEvents linkDel As HtmlAnchor
        Protected WithEvents showTableName As HtmlGenericControl

        ''' <summary>Puts a column a field shown in the list between the select and the action columns.</summary>
        Private Sub datalist_Init(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Init
            ' The columns are added on every request, postbacks included, so the grid has them
            ' when its state is restored.
            For Each field As DataRow In New Tordevik.DAL.FormBll().GetFields(GetInt("schemaId", 0), "").Select("ShowInList = True")
                ' Each column goes in before the last column. With the columns [select, action]
                ' and fields A and B, A gives [select, A, action] and B gives [select, A, B,
                ' action], which keeps the fields' order.
                grdNews.Columns.Insert(grdNews.Columns.Count - 1, New BoundField With {.DataField = field("FieldName"), .HeaderText = field("FieldLabel")})
            Next
        End Sub

        Private Sub datalist_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim bll As New Tordevik.DAL.FormBll()
            ' After deleting, the page redirects to an address without delete=, so refreshing the
            ' page does not delete again. Response.Redirect ends the request, so the code below
            ' does not run.
            If GetInt("delete", 0) <> 0 Then
                bll.DeleteData(GetInt("schemaId", 0), GetInt("delete", 0))
                Response.Redirect("datalist.aspx?schemaId=" & GetInt("schemaId", 0))
            End If
            Dim schema As DataRow = bll.GetSchema(GetInt("schemaId", 0))
            If schema Is Nothing Then
                ShowMessage("表单数据", "该表单不存在。", "schemalist.aspx")
                Return
            End If
            showTableName.InnerText = schema("SchemaName")
            ' The add link is built from the stored SchemaId rather than from the raw query
            ' string.
            hiddenSchemaId.Value = schema("SchemaId").ToString()
            haperLinkAdd.NavigateUrl = "dataadd.aspx?schemaId=" & hiddenSchemaId.Value
            Bind()
        End Sub

        Private Sub Bind()
            ' answerlist.PageOf is given the schema's data and the pager, and its result becomes
            ' the grid's source.
            grdNews.DataSource = Survey.answerlist.PageOf(New Tordevik.DAL.FormBll().GetData(GetInt("schemaId", 0)), dataListPage)
            grdNews.DataBind()
        End Sub

        Protected Sub dataListPage_PageChanging(ByVal src As Object, ByVal e As Wuqi.Webdiyer.PageChangingEventArgs)
            ' The grid is rebound so it shows the page the pager is moving to.
            Bind()
        End Sub

        Protected Sub grdNews_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            ' Builds the row's query once for both links. For example, schema 3 and row 7 give
            ' ?schemaId=3&id=7.
            Dim query As String = "?schemaId=" & GetInt("schemaId", 0) & "&id=" & CType(e.Row.DataItem, DataRowView)("Id").ToString()
            CType(e.Row.FindControl("hyperLinkUpdate"), HyperLink).NavigateUrl = "dataedit.aspx" & query
            ' Changing "&id=" to "&delete=" turns that query into
            ' datalist.aspx?schemaId=3&delete=7, which the load handler deletes.
            CType(e.Row.FindControl("hyperLinkDelete"), HyperLink).NavigateUrl = "datalist.aspx" & query.Replace("&id=", "&delete=")
        End Sub

        Protected Sub linkBtnClear_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Clears all of the schema's data and rebinds at once, so the grid shows the empty
            ' result.
            Call New Tordevik.DAL.FormBll().ClearData(GetInt("schemaId", 0))
            Bind()
        End Sub

    End Class

End Namespace
