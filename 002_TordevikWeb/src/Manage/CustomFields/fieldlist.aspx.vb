' Lists the custom fields of the class named in the query string. An admin can edit one field,
' delete one, delete the checked ones, or go to the add page for this class. The class is checked
' and its name shown only on the first request. Delete buttons carry the field name while edit
' buttons carry the field id, so DeleteField is called with names both from a row and from the
' bulk delete.
Namespace Manage.CustomFields

    ''' <summary>~/admin/CustomFields/fieldlist.aspx?classId=N: the custom fields of class N.</summary>
    Public Class fieldlist
        Inherits Base

        Protected WithEvents btnCreateField, btnDel As LinkButton
        Protected WithEvents fieldList As Tordevik.Control.GridView
        Protected WithEvents lblClassName As Literal

        Private ReadOnly Property ClassId As Integer
            Get
                Return GetInt("classId", 0)
            End Get
        End Property

        Private Sub fieldlist_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            ' A class that does not exist stops the page here, before any fields are bound.
            Dim name As String = New Tordevik.DAL.CustomFieldBll().GetClassName(ClassId)
            If name Is Nothing Then
                ShowMessage("自定义字段", "该分类不存在。", "fieldclasslist.aspx")
                Return
            End If
            lblClassName.Text = Server.HtmlEncode(name)
            Bind()
        End Sub

        Private Sub Bind()
            fieldList.DataSource = New Tordevik.DAL.CustomFieldBll().GetFields(ClassId)
            fieldList.DataBind()
        End Sub

        Protected Sub fieldList_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            ' LinkDelete gets FieldName, not FieldId, because DeleteField takes the name.
            CType(e.Row.FindControl("LinkDelete"), LinkButton).CommandArgument = CType(e.Row.DataItem, DataRowView)("FieldName").ToString()
            CType(e.Row.FindControl("linkEdit"), LinkButton).CommandArgument = CType(e.Row.DataItem, DataRowView)("FieldId").ToString()
        End Sub

        ''' <summary>EditItem opens the field in fieldedit.aspx; DeleteItem deletes the field.</summary>
        Protected Sub fieldList_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            ' No Return follows, but Response.Redirect with only a URL ends the response, so the
            ' delete below is not reached.
            If e.CommandName = "EditItem" Then Response.Redirect("fieldedit.aspx?fieldId=" & CStr(e.CommandArgument))
            If e.CommandName <> "DeleteItem" Then Return
            Call New Tordevik.DAL.CustomFieldBll().DeleteField(CStr(e.CommandArgument))
            Bind()
        End Sub

        Protected Sub btnCreateField_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("fieldadd.aspx?classId=" & ClassId)
        End Sub

        Protected Sub btnDel_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' The keys go to DeleteField as strings, the same form the row's LinkDelete passes;
            ' the grid is rebound once after the loop.
            For Each key As Object In CheckedKeys(fieldList)
                Call New Tordevik.DAL.CustomFieldBll().DeleteField(CStr(key))
            Next
            Bind()
        End Sub

    End Class

End Namespace
