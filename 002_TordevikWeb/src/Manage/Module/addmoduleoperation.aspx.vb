' Adds one operation to the menu row named by the moduleId query value, then returns to that row's
' operation list. The list address is rebuilt from the query string each time it is used, so the
' back link, the return button and the redirect after saving all lead to the same page.
Namespace Manage.[Module]

    ''' <summary>~/admin/Menu/addmoduleoperation.aspx?moduleId=ID: a new operation of the menu row, then back to its operations.</summary>
    Public Class addmoduleoperation
        Inherits Base

        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer3 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnOk As Tordevik.Control.Button
        Protected WithEvents btnReturn As Tordevik.Control.Button
        Protected WithEvents nativeA As HtmlAnchor
        Protected WithEvents sumMenu As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtDescription As TextBox
        Protected WithEvents txtOperationCode As Tordevik.Control.TextBox
        Protected WithEvents txtOperationCodeTip As HtmlGenericControl
        Protected WithEvents txtOperationName As Tordevik.Control.TextBox
        Protected WithEvents txtOperationNameTip As HtmlGenericControl

        Private ReadOnly Property ListUrl As String
            Get
                ' Val keeps only the leading number, so moduleId=7abc gives
                ' "menuoperationlist.aspx?moduleId=7", and a missing id gives moduleId=0.
                Return "menuoperationlist.aspx?moduleId=" & Val(Request.QueryString("moduleId"))
            End Get
        End Property

        Private Sub addmoduleoperation_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' Set on every load, postbacks included, before any button handler runs.
            nativeA.HRef = ListUrl
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Stops when any validator on the page failed, so nothing is created and the page
            ' shows again with its messages.
            If Not Page.IsValid Then Return
            ' Code and name are trimmed before they are stored; the description is passed exactly
            ' as typed.
            Call New Tordevik.MembershipModule.BLL.ModuleOperations().CreateOperation(Val(Request.QueryString("moduleId")), txtOperationCode.Text.Trim(), txtOperationName.Text.Trim(), txtDescription.Text)
            Response.Redirect(ListUrl)
        End Sub

        Protected Sub btnReturn_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect(ListUrl)
        End Sub

    End Class

End Namespace
