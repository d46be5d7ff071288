' Edits an operation's name and description; the operation code is shown but never sent back. The
' first load stores the owning module's id in a hidden field. The return handler then builds the
' list address from the posted form without fetching the operation again.
Namespace Manage.[Module]

    ''' <summary>~/admin/Menu/updatemoduleoperation.aspx?operationId=ID: the operation's name and description (its code stays), then back to its row's operations.</summary>
    Public Class updatemoduleoperation
        Inherits Base

        Protected WithEvents HiddenFieldModuleGuid As HiddenField
        Protected WithEvents HiddenFieldModuleId As HiddenField
        Protected WithEvents HyperLinkOperationList As HyperLink
        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnOk As Tordevik.Control.Button
        Protected WithEvents btnReturn As Tordevik.Control.Button
        Protected WithEvents lblOperationCode As Literal
        Protected WithEvents sumMenu As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtDescription As TextBox
        Protected WithEvents txtOperationName As Tordevik.Control.TextBox
        Protected WithEvents txtOperationNameTip As HtmlGenericControl

        ''' <summary>
        ''' One instance is shared by Load and the save handler.
        ''' </summary>
        Private ReadOnly operations As New Tordevik.MembershipModule.BLL.ModuleOperations()

        Private Sub updatemoduleoperation_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim row As DataRow = operations.GetOperation(Val(Request.QueryString("operationId")))
            ' Redirect ends the response, so a missing row is not read.
            If row Is Nothing Then Response.Redirect("adminmenulist.aspx")
            HiddenFieldModuleId.Value = row("ModuleId")
            ' Stores the owning module's ResGuid in a second hidden field.
            HiddenFieldModuleGuid.Value = New Tordevik.MembershipModule.BLL.Modules().GetModule(row("ModuleId"))("ResGuid")
            HyperLinkOperationList.NavigateUrl = "menuoperationlist.aspx?moduleId=" & row("ModuleId")
            ' The code is only displayed, HTML-encoded; UpdateOperation takes no code.
            lblOperationCode.Text = Server.HtmlEncode(row("OperationCode"))
            txtOperationName.Text = row("OperationName")
            txtDescription.Text = row("Description")
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            ' The id is read from the query string again, because the form holds only the name and
            ' description. The description is saved as typed.
            operations.UpdateOperation(Val(Request.QueryString("operationId")), txtOperationName.Text.Trim(), txtDescription.Text)
            ' Both save and cancel leave through btnreturn_Click.
            btnreturn_Click(sender, e)
        End Sub

        Protected Sub btnreturn_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' HiddenFieldModuleId was filled on the first load and comes back with the posted
            ' form.
            Response.Redirect("menuoperationlist.aspx?moduleId=" & HiddenFieldModuleId.Value)
        End Sub

    End Class

End Namespace
