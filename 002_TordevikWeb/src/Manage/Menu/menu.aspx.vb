Namespace Manage.Menu

    ''' <summary>~/admin/Menu/menu.aspx?moduleIds=ID,ID[&amp;state=0|1]&amp;returnUrl=URL: deletes the menu rows (or, given state, hides or shows them), then goes back.</summary>
    Public Class deletemenu
        Inherits Base

        Protected WithEvents form1 As HtmlForm

        Private Sub deletemenu_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Dim modules As New Tordevik.MembershipModule.BLL.Modules()
            For Each id As String In Request.QueryString("moduleIds").Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
                If Request.QueryString("state") Is Nothing Then modules.DeleteModule(id) Else modules.SetModuleState(id, Request.QueryString("state") = "1")
            Next
            Response.Redirect(If(Request.QueryString("returnUrl"), "adminmenulist.aspx"))
        End Sub

    End Class

End Namespace
