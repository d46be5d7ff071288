' One form both creates a custom field class and renames an existing one, chosen by whether
' classId is in the query string. On the first load with an id, the current name is filled in.
' SaveClass gets 0 for a new class and returns an id. That id is used only for the new-class
' redirect, which sends the admin straight to adding the class's first field.
Namespace Manage.CustomFields

    ''' <summary>~/admin/CustomFields/fieldclassadd.aspx: a new class of custom fields, then its first field
    ''' (fieldadd.aspx); fieldclassedit.aspx?classId=N renames class N with the same form.</summary>
    Public Class fieldclassadd
        Inherits Base

        Protected WithEvents btnBack, btnOk As Tordevik.Control.Button
        Protected WithEvents summary1 As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtClassName As TextBox

        Private ReadOnly Property ClassId As Integer
            Get
                Return GetInt("classId", 0)
            End Get
        End Property

        Private Sub fieldclassadd_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack OrElse ClassId = 0 Then Return
            txtClassName.Text = New Tordevik.DAL.CustomFieldBll().GetClassName(ClassId)
            ' An empty name is taken as a missing class; in VB a Nothing string also compares
            ' equal to "", so a null name lands here too.
            If txtClassName.Text = "" Then ShowMessage("修改自定义字段分类", "该分类不存在。", "fieldclasslist.aspx")
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            Dim id As Integer = New Tordevik.DAL.CustomFieldBll().SaveClass(ClassId, txtClassName.Text)
            ' Uses the id SaveClass returned only for a new class; a rename returns to the class
            ' list.
            Response.Redirect(If(ClassId = 0, "fieldadd.aspx?classId=" & id, "fieldclasslist.aspx"))
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("fieldclasslist.aspx")
        End Sub

    End Class

    ''' <summary>~/admin/CustomFields/fieldclassedit.aspx?classId=N: the form of <see cref="fieldclassadd"/> on class N.</summary>
    Public Class fieldclassedit
        Inherits fieldclassadd
    End Class

End Namespace
