' Names the class given by classid and saves a new link into it through LinkForm's Save. An
' unknown class goes back to the class list.
Namespace Manage.FriendLink

    ''' <summary>~/admin/Link/linkadd.aspx?classid=: adds a friend link to the class.</summary>
    Public Class linkadd
        Inherits LinkForm

        Private linkClass As DataRow

        Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' The class is read on every request, postbacks too, so btnSave_Click1 still has it.
            linkClass = Links.GetClass(Val(Request.QueryString("classid")))
            If linkClass Is Nothing Then Response.Redirect("classlist.aspx")
            showClassName.InnerText = linkClass("ClassName")
        End Sub

        Protected Sub btnSave_Click1(ByVal sender As Object, ByVal e As EventArgs)
            Save(0, linkClass("ClassId"))
        End Sub

    End Class

End Namespace
