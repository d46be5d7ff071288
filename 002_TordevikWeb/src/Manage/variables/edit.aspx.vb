' Edits one constant chosen by the query id. Load fills the name, content and description from
' Variables.GetVariable on the first request, and hides the content area (p1) for a collection.
' btnOk_Click writes content and description back under the same id and returns to the list.
Namespace Manage.variables

    ''' <summary>~/admin/variables/edit.aspx?id=N: a constant's content (a text constant's only) and description.</summary>
    Public Class edit
        Inherits Base

        Protected WithEvents LiteralName As Literal
        Protected WithEvents TextBoxDescription As WebControls.TextBox
        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents btnOk As Tordevik.Control.Button
        Protected WithEvents p1 As PlaceHolder
        Protected WithEvents summary1 As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtContent As WebControls.TextBox

        Private Sub edit_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' On postback the boxes already hold the user's edits; reloading here would overwrite
            ' them before btnOk_Click reads them.
            If IsPostBack Then Return
            Dim variable As DataRow = New Tordevik.CMS.BaseModule.BLL.Variables().GetVariable(Val(Request.QueryString("id")))
            If variable Is Nothing Then
                ShowMessage("错误", "该常量不存在。", "list.aspx")
                Return
            End If
            LiteralName.Text = Server.HtmlEncode(variable("VariableName"))
            ' p1 is hidden for a collection, so only a text constant shows its content for
            ' editing.
            p1.Visible = Not variable("IsParent")
            txtContent.Text = variable("Content")
            TextBoxDescription.Text = variable("Description")
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' The id is read again from the query string, which the postback keeps; the name is
            ' not part of the update.
            Call New Tordevik.CMS.BaseModule.BLL.Variables().Update(Val(Request.QueryString("id")), txtContent.Text, TextBoxDescription.Text)
            Response.Redirect("list.aspx")
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("list.aspx")
        End Sub

    End Class

End Namespace
