Namespace Manage.[Module]

    ''' <summary>~/admin/Menu/updatemenu.aspx?moduleId=ID&amp;returnUrl=URL: the menu row's name, order, state, link, target and pictures, then back to URL.</summary>
    Public Class updatemenu
        Inherits Base

        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer2 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer7 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnOk As Tordevik.Control.Button
        Protected WithEvents btnReturn As Tordevik.Control.Button
        Protected WithEvents labParentName As Label
        Protected WithEvents radModuleStateNo As RadioButton
        Protected WithEvents radModuleStateYes As RadioButton
        Protected WithEvents rad_0 As RadioButton
        Protected WithEvents rad_1 As RadioButton
        Protected WithEvents rad_1Tip As HtmlGenericControl
        Protected WithEvents showMenuName As HtmlGenericControl
        Protected WithEvents sumMenu As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtBigPictureUrl As Tordevik.Control.TextBox
        Protected WithEvents txtMenuName As Tordevik.Control.TextBox
        Protected WithEvents txtMenuNameTip As HtmlGenericControl
        Protected WithEvents txtNavigateUrl As Tordevik.Control.TextBox
        Protected WithEvents txtNavigateUrlTip As HtmlGenericControl
        Protected WithEvents txtShowOrder As Tordevik.Control.TextBox
        Protected WithEvents txtShowOrderTip As HtmlGenericControl
        Protected WithEvents txtSmallPictureUrl As Tordevik.Control.TextBox
        Protected WithEvents txtTarget As Tordevik.Control.TextBox

        Private ReadOnly modules As New Tordevik.MembershipModule.BLL.Modules()

        Private ReadOnly Property ModuleId As Integer
            Get
                Return Val(Request.QueryString("moduleId"))
            End Get
        End Property

        Private Sub updatemenu_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim row As DataRow = modules.GetModule(ModuleId)
            If row Is Nothing Then btnReturn_Click(sender, e)
            Dim parent As DataRow = modules.GetModule(row("ParentId"))
            showMenuName.InnerText = row("ModuleName")
            labParentName.Text = If(parent Is Nothing, "根菜单", Server.HtmlEncode(parent("ModuleName")))
            txtMenuName.Text = row("ModuleName")
            ' Here rad_0 is the normal menu (ModuleType 1) and rad_1 the extra one.
            rad_0.Checked = row("ModuleType") = 1
            rad_1.Checked = Not rad_0.Checked
            txtShowOrder.Text = row("ShowOrder")
            radModuleStateYes.Checked = row("ModuleState")
            radModuleStateNo.Checked = Not row("ModuleState")
            txtNavigateUrl.Text = row("NavigateUrl")
            txtTarget.Text = row("Target")
            txtBigPictureUrl.Text = row("BigPictureUrl")
            txtSmallPictureUrl.Text = row("SmallPictureUrl")
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            modules.SaveModule(ModuleId, 0, txtMenuName.Text.Trim(), txtNavigateUrl.Text.Trim(), Val(txtShowOrder.Text), radModuleStateYes.Checked,
                False, If(rad_0.Checked, 1, 0), txtTarget.Text, txtBigPictureUrl.Text, txtSmallPictureUrl.Text)
            btnReturn_Click(sender, e)
        End Sub

        ''' <summary>The list the page came from (returnUrl), the admin menu's by default.</summary>
        Protected ReadOnly Property ReturnUrl As String
            Get
                Return If(Request.QueryString("returnUrl"), "adminmenulist.aspx")
            End Get
        End Property

        Protected Sub btnReturn_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect(ReturnUrl)
        End Sub

    End Class

End Namespace
