' Creates one shortcut from the form and returns to the list it was opened from. The shortcut's
' type comes from the addType query value and its owner name from the signed-in user, so each list
' that links here gets shortcuts of its own type.
Namespace Manage.[Module]

    ''' <summary>~/admin/Menu/adminaddshortcut.aspx?addType=admin|user|me&amp;returnUrl=URL: a new shortcut of the type (the user's own for "me"), then back to URL.</summary>
    Public Class adminaddshortcut
        Inherits Base

        Protected WithEvents ShowOrderTip As HtmlGenericControl
        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer2 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer7 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnOk As Tordevik.Control.Button
        Protected WithEvents btnReturn As Tordevik.Control.Button
        Protected WithEvents sumMenu As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtDescription As Tordevik.Control.TextBox
        Protected WithEvents txtNavigateUrl As Tordevik.Control.TextBox
        Protected WithEvents txtNavigateUrlTip As HtmlGenericControl
        Protected WithEvents txtShortcutName As Tordevik.Control.TextBox
        Protected WithEvents txtShortcutNameTip As HtmlGenericControl
        Protected WithEvents txtShowOrder As Tordevik.Control.TextBox
        Protected WithEvents txtTarget As Tordevik.Control.TextBox

        ''' <summary>The list the page came from (returnUrl), the admin's shortcuts by default.</summary>
        Protected ReadOnly Property ReturnUrl As String
            Get
                ' If() falls back only when returnUrl is absent; an empty returnUrl= yields an
                ' empty string, not the default.
                Return If(Request.QueryString("returnUrl"), "adminshortcutlist.aspx")
            End Get
        End Property

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Stops when any validator failed, so nothing is saved and the page shows its
            ' messages.
            If Not Page.IsValid Then Return
            ' Passes id 0 with the type and user name, where the edit page passes a real id and
            ' Nothing for both. Without addType the type is "admin". Val turns the order text into
            ' a number: "5x" gives 5, and a blank box gives 0. Name and link are trimmed; target
            ' and description are not.
            Call New Tordevik.MembershipModule.BLL.Shortcuts().SaveShortcut(0, If(Request.QueryString("addType"), "admin"), CurrentUser.UserName, txtShortcutName.Text.Trim(),
                txtNavigateUrl.Text.Trim(), txtTarget.Text, Val(txtShowOrder.Text), txtDescription.Text)
            ' Redirect ends the response, so nothing runs after it.
            Response.Redirect(ReturnUrl)
        End Sub

        Protected Sub btnReturn_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect(ReturnUrl)
        End Sub

    End Class

End Namespace
