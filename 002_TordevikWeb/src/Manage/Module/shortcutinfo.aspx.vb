' Shows one shortcut by shortcutId and returns to the list named by returnUrl. Most labels are
' filled by a loop that maps each label's ID to a column; the type and the system flag are set
' separately.
Namespace Manage.[Module]

    ''' <summary>~/admin/Menu/shortcutinfo.aspx?shortcutId=ID&amp;returnUrl=URL: the shortcut's details; back to URL.</summary>
    Public Class shortcutinfo
        Inherits Base

        Protected WithEvents btnReturn As Tordevik.Control.Button
        Protected WithEvents labCreateDate As Label
        Protected WithEvents labCreator As Label
        Protected WithEvents labDescription As Label
        Protected WithEvents labIsSystem As Label
        Protected WithEvents labNavigateUrl As Label
        Protected WithEvents labShortcutName As Label
        Protected WithEvents labShortcutType As Label
        Protected WithEvents labShowOrder As Label
        Protected WithEvents labTarget As Label
        Protected WithEvents nativeA As HtmlAnchor

        Private ReadOnly Property ReturnUrl As String
            Get
                Return If(Request.QueryString("returnUrl"), "adminshortcutlist.aspx")
            End Get
        End Property

        Private Sub shortcutinfo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' Set before the postback check, so the link is in place on every request.
            nativeA.HRef = ReturnUrl
            If IsPostBack Then Return
            Dim row As DataRow = New Tordevik.MembershipModule.BLL.Shortcuts().GetShortcut(Val(Request.QueryString("shortcutId")))
            ' A missing shortcut sends the user back; Redirect ends the response.
            If row Is Nothing Then Response.Redirect(ReturnUrl)
            For Each label As Label In {labShortcutName, labNavigateUrl, labTarget, labShowOrder, labDescription, labCreator, labCreateDate}
                ' Dropping the three-letter "lab" prefix gives the column, so labShortcutName
                ' reads row("ShortcutName"). Each label's ID must keep that prefix and match its
                ' column.
                label.Text = Server.HtmlEncode(row(label.ID.Substring(3)).ToString())
            Next
            labShortcutType.Text = row("ShortcutType")
            ' The flag is shown as yes or no text.
            labIsSystem.Text = If(row("IsSystem"), "是", "否")
        End Sub

        Protected Sub btnReturn_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect(ReturnUrl)
        End Sub

    End Class

End Namespace
