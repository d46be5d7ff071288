' Edits one shortcut by shortcutId: the first load copies its stored fields into the text boxes,
' and Ok saves them back before returning to returnUrl. It makes the same SaveShortcut call as the
' add page. Here it passes the real id and Nothing where the add page passes 0, the type and the
' user name.
Namespace Manage.[Module]

    ''' <summary>~/admin/Menu/updateshortcut.aspx?shortcutId=ID&amp;updateType=TYPE&amp;returnUrl=URL: the shortcut's name, link, target, order and description, then back to URL.</summary>
    Public Class updateshortcut
        Inherits Base

        Protected WithEvents ShowOrderTip As HtmlGenericControl
        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer2 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer7 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnOk As Tordevik.Control.Button
        Protected WithEvents btnReturn As Tordevik.Control.Button
        Protected WithEvents hiddenCreater As HiddenField
        Protected WithEvents hiddenDateTime As HiddenField
        Protected WithEvents sumMenu As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtDescription As Tordevik.Control.TextBox
        Protected WithEvents txtNavigateUrl As Tordevik.Control.TextBox
        Protected WithEvents txtNavigateUrlTip As HtmlGenericControl
        Protected WithEvents txtShortcutName As Tordevik.Control.TextBox
        Protected WithEvents txtShortcutNameTip As HtmlGenericControl
        Protected WithEvents txtShowOrder As Tordevik.Control.TextBox
        Protected WithEvents txtTarget As Tordevik.Control.TextBox

        Private ReadOnly shortcuts As New Tordevik.MembershipModule.BLL.Shortcuts()

        ''' <summary>The list the page came from (returnUrl), the admin's shortcuts by default.</summary>
        Protected ReadOnly Property ReturnUrl As String
            Get
                ' Falls back only when returnUrl is absent, not when it is empty.
                Return If(Request.QueryString("returnUrl"), "adminshortcutlist.aspx")
            End Get
        End Property

        Private ReadOnly Property ShortcutId As Integer
            Get
                ' Val gives 0 for a missing or non-numeric id, so shortcutId=12x edits shortcut
                ' 12.
                Return Val(Request.QueryString("shortcutId"))
            End Get
        End Property

        Private Sub updateshortcut_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' Only the first load copies stored values in; on postback the text boxes keep what
            ' the user typed.
            If IsPostBack Then Return
            Dim row As DataRow = shortcuts.GetShortcut(ShortcutId)
            ' A missing shortcut sends the user back; Redirect ends the response.
            If row Is Nothing Then Response.Redirect(ReturnUrl)
            txtShortcutName.Text = row("ShortcutName")
            txtNavigateUrl.Text = row("NavigateUrl")
            txtTarget.Text = row("Target")
            ' ShowOrder is stored as a number and shown as its text.
            txtShowOrder.Text = row("ShowOrder")
            txtDescription.Text = row("Description")
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Stops when any validator failed, so nothing is saved.
            If Not Page.IsValid Then Return
            ' Val turns the order text into a number: "3rd" gives 3, and a blank box gives 0. Name
            ' and link are trimmed; target and description are saved as typed.
            shortcuts.SaveShortcut(ShortcutId, Nothing, Nothing, txtShortcutName.Text.Trim(), txtNavigateUrl.Text.Trim(), txtTarget.Text, Val(txtShowOrder.Text), txtDescription.Text)
            ' Redirect ends the response, so nothing runs after it.
            Response.Redirect(ReturnUrl)
        End Sub

        Protected Sub btnReturn_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect(ReturnUrl)
        End Sub

    End Class

End Namespace
