' Lists the front menu through AdminMenuList's code and adds a button for a new root row.
Namespace Manage.Menu

    ''' <summary>~/admin/Menu/usermenulist.aspx: as the admin menu's list (<see cref="SM.AdminMenuList"/>), for the front menu.</summary>
    Public Class modulelist
        Inherits SM.AdminMenuList

        Protected WithEvents btnAddRoot As LinkButton

        Protected Overrides ReadOnly Property IsAdminModule As Boolean
            Get
                Return False
            End Get
        End Property

        Protected Sub btnAddRoot_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' moduleId=0 with optionType=user lets addmenu save a front-menu root when it finds no
            ' row for 0.
            Response.Redirect("addmenu.aspx?moduleId=0&optionType=user&returnUrl=usermenulist.aspx")
        End Sub

    End Class

End Namespace
