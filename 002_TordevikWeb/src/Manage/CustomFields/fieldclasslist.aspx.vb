' Lists the custom field classes one pager page at a time. Per-row buttons list a class's fields,
' add a field, rename the class or delete it, and a bulk button deletes the checked rows. The full
' class table and the pager are handed to Survey.answerlist.PageOf, which supplies the rows shown,
' so Bind is rerun whenever the page changes. Row buttons take the FieldClassId as command
' argument, set while rows are bound.
Namespace Manage.CustomFields

    ''' <summary>~/admin/CustomFields/fieldclasslist.aspx: the classes of custom fields.</summary>
    Public Class fieldclasslist
        Inherits Base

        Protected WithEvents btnDel As LinkButton
        Protected WithEvents classList As Tordevik.Control.GridView
        Protected WithEvents fieldClassPage As Wuqi.Webdiyer.AspNetPager
        Protected WithEvents linkCreateField As HtmlAnchor

        Private Sub fieldclasslist_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then Bind()
        End Sub

        Private Sub Bind()
            ' The whole class table is fetched each time and the page's slice is picked by PageOf
            ' from fieldClassPage.
            classList.DataSource = Survey.answerlist.PageOf(New Tordevik.DAL.CustomFieldBll().GetClasses(), fieldClassPage)
            classList.DataBind()
        End Sub

        Protected Sub fieldClassPage_PageChanging(ByVal src As Object, ByVal e As Wuqi.Webdiyer.PageChangingEventArgs)
            ' Rebinding is the only work here; which rows appear is decided inside PageOf from
            ' fieldClassPage.
            Bind()
        End Sub

        Protected Sub classList_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
            If e.Row.RowType <> DataControlRowType.DataRow Then Return
            Dim id As String = CType(e.Row.DataItem, DataRowView)("FieldClassId").ToString()
            ' Each of these four IDs must exist in every data row, or FindControl returns Nothing
            ' and the assignment throws.
            For Each link As String In New String() {"linkView", "linkAdd", "linkEdit", "LinkDelete"}
                CType(e.Row.FindControl(link), LinkButton).CommandArgument = id
            Next
        End Sub

        Protected Sub classList_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs)
            Select Case e.CommandName
                Case "ViewItem" : Response.Redirect("fieldlist.aspx?classId=" & CStr(e.CommandArgument))
                Case "AddItem" : Response.Redirect("fieldadd.aspx?classId=" & CStr(e.CommandArgument))
                Case "EditItem" : Response.Redirect("fieldclassedit.aspx?classId=" & CStr(e.CommandArgument))
                Case "DeleteItem"
                    Call New Tordevik.DAL.CustomFieldBll().DeleteClass(CInt(e.CommandArgument))
                    ' Rebinds with the same pager control, so the list reloads on the current page
                    ' after the delete.
                    Bind()
            End Select
        End Sub

        Protected Sub btnDel_Click(ByVal sender As Object, ByVal e As EventArgs)
            For Each key As Object In CheckedKeys(classList)
                ' Deletes one checked class at a time, then rebinds once after the loop.
                Call New Tordevik.DAL.CustomFieldBll().DeleteClass(CInt(key))
            Next
            Bind()
        End Sub

    End Class

End Namespace
