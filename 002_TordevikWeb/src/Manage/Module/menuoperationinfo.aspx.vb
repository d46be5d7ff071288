' Shows one operation, found by the operationId query value, and returns to the operation list of
' the menu row it belongs to. The operation is fetched again for the return, because the labels
' filled on the first load hold nothing the button can use.
Namespace Manage.[Module]

    ''' <summary>~/admin/Menu/menuoperationinfo.aspx?operationId=ID: the operation's name, description and ResGuid; back to its row's operations.</summary>
    Public Class menuoperationinfo
        Inherits Base

        Protected WithEvents btnReturn As Tordevik.Control.Button
        Protected WithEvents labDescription As Label
        Protected WithEvents labOperationName As Label
        Protected WithEvents labResGuid As Label

        Private Function Operation() As DataRow
            ' Queries on each call; Val turns a missing or non-numeric operationId into 0.
            Return New Tordevik.MembershipModule.BLL.ModuleOperations().GetOperation(Val(Request.QueryString("operationId")))
        End Function

        Private Sub menuoperationinfo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim row As DataRow = Operation()
            ' Redirect ends the response, so the labels below are never filled from a missing row.
            If row Is Nothing Then Response.Redirect("adminmenulist.aspx")
            labOperationName.Text = Server.HtmlEncode(row("OperationName"))
            labDescription.Text = Server.HtmlEncode(row("Description"))
            labResGuid.Text = row("ResGuid")
        End Sub

        Protected Sub btnReturn_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' The module id comes from a fresh fetch of the operation, not from the page's
            ' controls.
            Response.Redirect("menuoperationlist.aspx?moduleId=" & Operation()("ModuleId"))
        End Sub

    End Class

End Namespace
