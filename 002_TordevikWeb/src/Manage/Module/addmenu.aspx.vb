' Adds a menu row under the parent given by moduleId; menuform holds the form controls, the
' Modules object and the way back to the list. On the first request the parent's name is shown. On
' OK the parent is looked up again, and it decides both the new row's parent id and which menu the
' row joins. The page then returns to returnUrl.
Namespace Manage.[Module]

    ''' <summary>What the add and edit pages of a menu row share: the form's controls, the menus and the way back.</summary>
    Public MustInherit Class menuform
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

        Protected ReadOnly modules As New Tordevik.MembershipModule.BLL.Modules()

        ''' <summary>The list the page came from (returnUrl), the admin menu's by default.</summary>
        Protected ReadOnly Property ReturnUrl As String
            Get
                Return If(Request.QueryString("returnUrl"), "adminmenulist.aspx")
            End Get
        End Property

        ''' <summary>
        ''' addmenu's btnOk_Click calls this too, to go back after saving.
        ''' </summary>
        Protected Sub btnReturn_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect(ReturnUrl)
        End Sub

    End Class

    ''' <summary>~/admin/Menu/addmenu.aspx?moduleId=PARENT&amp;optionType=admin|user&amp;returnUrl=URL: a new menu row under PARENT (0: a root menu of the admin or front menu), then back to URL.</summary>
    Public Class addmenu
        Inherits menuform

        Protected WithEvents Div1 As HtmlGenericControl
        Protected WithEvents menuManage As HtmlAnchor
        Protected WithEvents showAddMenu As HtmlGenericControl

        Private ReadOnly Property ParentId As Integer
            Get
                ' Val reads a missing or non-numeric moduleId as 0.
                Return Val(Request.QueryString("moduleId"))
            End Get
        End Property

        Private Sub addmenu_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' This runs only on the first request; btnOk_Click reads the parent itself.
            If IsPostBack Then Return
            Dim parent As DataRow = modules.GetModule(ParentId)
            ' With no parent row, 根菜单 (the root menu) is shown.
            labParentName.Text = If(parent Is Nothing, "根菜单", Server.HtmlEncode(parent("ModuleName")))
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            ' Looked up again because Load skips postbacks.
            Dim parent As DataRow = modules.GetModule(ParentId)
            ' With no parent row, the row becomes a root (parent 0) in the admin menu unless
            ' optionType is "user"; a missing optionType also gives the admin menu. Under a
            ' parent, the row takes the parent's IsAdminModule. The show order goes through Val,
            ' so "12a" gives 12 and "" gives 0. A checked rad_1 stores 1, otherwise 0 is stored.
            modules.SaveModule(0, If(parent Is Nothing, 0, ParentId), txtMenuName.Text.Trim(), txtNavigateUrl.Text.Trim(), Val(txtShowOrder.Text), radModuleStateYes.Checked,
                If(parent Is Nothing, Request.QueryString("optionType") <> "user", parent("IsAdminModule")), If(rad_1.Checked, 1, 0), txtTarget.Text, txtBigPictureUrl.Text, txtSmallPictureUrl.Text)
            ' Reuses the return handler to redirect to ReturnUrl.
            btnReturn_Click(sender, e)
        End Sub

    End Class

End Namespace
