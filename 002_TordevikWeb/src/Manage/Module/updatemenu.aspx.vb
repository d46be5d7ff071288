' Edits one menu row. The first load copies the row into the form fields supplied by menuform, and
' Ok writes them back through the same modules object, then leaves through btnReturn_Click. The
' parent is looked up only to show its name; it is not changed here.
Namespace Manage.[Module]

    ''' <summary>~/admin/Menu/updatemenu.aspx?moduleId=ID&amp;returnUrl=URL: the menu row's name, order, state, link, target and pictures, then back to URL.</summary>
    Public Class updatemenu
        Inherits menuform

        Protected WithEvents showMenuName As HtmlGenericControl

        Private ReadOnly Property ModuleId As Integer
            Get
                ' Val gives 0 for a missing or non-numeric id.
                Return Val(Request.QueryString("moduleId"))
            End Get
        End Property

        Private Sub updatemenu_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim row As DataRow = modules.GetModule(ModuleId)
            If row Is Nothing Then btnReturn_Click(sender, e)
            ' ParentId is looked up as a row of its own; when no such row exists, the label shows
            ' the root-menu text.
            Dim parent As DataRow = modules.GetModule(row("ParentId"))
            showMenuName.InnerText = row("ModuleName")
            labParentName.Text = If(parent Is Nothing, "根菜单", Server.HtmlEncode(parent("ModuleName")))
            txtMenuName.Text = row("ModuleName")
            ' Here rad_0 is the normal menu (ModuleType 1) and rad_1 the extra one.
            rad_0.Checked = row("ModuleType") = 1
            ' The two radio buttons are set as opposites, so exactly one is checked.
            rad_1.Checked = Not rad_0.Checked
            txtShowOrder.Text = row("ShowOrder")
            radModuleStateYes.Checked = row("ModuleState")
            ' The state pair works the same way: ModuleState true checks Yes, false checks No.
            radModuleStateNo.Checked = Not row("ModuleState")
            txtNavigateUrl.Text = row("NavigateUrl")
            txtTarget.Text = row("Target")
            txtBigPictureUrl.Text = row("BigPictureUrl")
            txtSmallPictureUrl.Text = row("SmallPictureUrl")
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            ' ModuleType is saved as 1 or 0 depending on rad_0, so a stored 2, shown as the extra
            ' menu, is saved back as 0. Target and picture boxes are saved untrimmed.
            modules.SaveModule(ModuleId, 0, txtMenuName.Text.Trim(), txtNavigateUrl.Text.Trim(), Val(txtShowOrder.Text), radModuleStateYes.Checked,
                False, If(rad_0.Checked, 1, 0), txtTarget.Text, txtBigPictureUrl.Text, txtSmallPictureUrl.Text)
            btnReturn_Click(sender, e)
        End Sub

    End Class

End Namespace
