' Form that creates an attachment place and is also the base class of the update page.
' btnSave_Click passes the overridable ServerId to AccessorieServerBll.SaveServer, so one handler
' serves both pages. The derived page only overrides ServerId and fills the form on load. After
' saving, and on Back, the browser goes to the list.
Namespace Manage.AccessoriesServer

    ''' <summary>~/admin/AccessorieServer/addaccessorieserver.aspx: a new place for attachments (name, virtual path, folder, default or not); back to the list.</summary>
    Public Class servermanage
        Inherits Base

        Protected WithEvents txtServerName As Tordevik.Control.TextBox
        Protected WithEvents txtServerNameTip As HtmlGenericControl
        Protected WithEvents txtServerUrl As Tordevik.Control.TextBox
        Protected WithEvents txtServerUrlTip As HtmlGenericControl
        Protected WithEvents txtPhysicalPath As Tordevik.Control.TextBox
        Protected WithEvents txtPhysicalPathTip As HtmlGenericControl
        Protected WithEvents trphysicalPath As HtmlTableRow
        Protected WithEvents DropDownListIsDefault As DropDownList
        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer2 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer3 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnSave As Tordevik.Control.Button
        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents sumServerSetting As Tordevik.Control.Validator.ValidatorSummary

        ''' <summary>The place edited: 0 here, its id on the update page.</summary>
        Protected Overridable ReadOnly Property ServerId As Integer
            Get
                Return 0
            End Get
        End Property

        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Nothing is saved unless every validator on the page has passed.
            If Not Page.IsValid Then Return
            ' Text values are trimmed, and the default flag is True only when the selected value
            ' is exactly "1".
            Call New Tordevik.DAL.AccessorieServerBll().SaveServer(ServerId, txtServerName.Text.Trim(), txtServerUrl.Text.Trim(), txtPhysicalPath.Text.Trim(), DropDownListIsDefault.SelectedValue = "1")
            ' Redirecting after the save means a browser refresh does not post the form again.
            Response.Redirect("accessorieserverlist.aspx")
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("accessorieserverlist.aspx")
        End Sub

    End Class

End Namespace
