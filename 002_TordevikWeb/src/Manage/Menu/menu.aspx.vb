Namespace Manage.Menu

    ''' <summary>
    ''' ~/admin/Menu/menu.aspx?type=TYPE&amp;menuIdList=ID,ID&amp;returnUrl=URL: deletes the shortcuts (TYPE
    ''' deleteshortcut) or the menu rows (deletemenu), or hides (loc) or shows (unloc) the menu rows, then goes back.
    ''' </summary>
    Public Class deletemenu
        Inherits Base

        Protected WithEvents form1 As HtmlForm

        Private Sub deletemenu_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Dim modules As New Tordevik.MembershipModule.BLL.Modules()
            For Each id As String In If(Request.QueryString("menuIdList"), "").Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
                Select Case Request.QueryString("type")
                    Case "deleteshortcut"
                        Call New Tordevik.MembershipModule.BLL.Shortcuts().DeleteShortcut(id)
                    Case "deletemenu"
                        modules.DeleteModule(id)
                    Case "loc", "unloc"
                        modules.SetModuleState(id, Request.QueryString("type") = "unloc")
                End Select
            Next
            Response.Redirect(If(Request.QueryString("returnUrl"), "adminmenulist.aspx"))
        End Sub

    End Class

End Namespace
