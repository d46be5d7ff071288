Namespace Manage.Roles

    ''' <summary>~/admin/Roles/checkrolename.aspx?rolename=NAME[&amp;roleid=ID]: answers "true" when a role (other than ID) holds the name, else "false".</summary>
    Public Class checkrolename
        Inherits Base

        Protected WithEvents form1 As HtmlForm

        Private Sub checkrolename_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Response.Clear()
            Response.Write(New Tordevik.MembershipModule.BLL.Roles().RoleExists(Request.QueryString("rolename"), Val(Request.QueryString("roleid"))).ToString().ToLower())
            Response.End()
        End Sub

    End Class

End Namespace
