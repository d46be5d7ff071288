' Creates a template constant. Without parentId, RadioButtonListIsParent chooses between a text
' constant and a collection. With parentId N, the constant is a text constant under N and the
' radio list is disabled. btnOk_Click passes name, kind, content and description to Variables.Add.
' It goes back to the list, or shows a message when Add reports the name as taken.
Namespace Manage.variables

    ''' <summary>~/admin/variables/add.aspx[?parentId=N]: a new constant, at the top or (parentId) a text constant of collection N.</summary>
    Public Class add
        Inherits Base

        Protected WithEvents RadioButtonListIsParent As RadioButtonList
        Protected WithEvents TextBoxDescription As WebControls.TextBox
        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents btnOk As Tordevik.Control.Button
        Protected WithEvents summary1 As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtContent As WebControls.TextBox
        Protected WithEvents txtName As Tordevik.Control.TextBox
        Protected WithEvents txtNameTip As HtmlGenericControl

        Private ReadOnly Property ParentId As Integer
            Get
                ' Val reads the leading number and gives 0 for a missing or non-numeric value, so
                ' "?parentId=abc" means a top-level constant.
                Return Val(Request.QueryString("parentId"))
            End Get
        End Property

        Private Sub add_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' A collection holds text constants only.
            RadioButtonListIsParent.Enabled = ParentId = 0
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            ' Requiring ParentId = 0 here keeps a member from being created as a collection,
            ' whatever the radio list posts.
            Dim isParent As Boolean = ParentId = 0 AndAlso RadioButtonListIsParent.SelectedValue = "1"
            ' A collection is saved with empty content, so text typed into txtContent is dropped
            ' when the collection kind is chosen.
            If Not New Tordevik.CMS.BaseModule.BLL.Variables().Add(ParentId, txtName.Text, isParent, If(isParent, "", txtContent.Text), TextBoxDescription.Text) Then
                ' The message page links back to this form with the same parentId, so the retry
                ' adds to the same collection.
                ShowMessage("新增常量", "常量名称" & ChrW(&H201C) & txtName.Text & ChrW(&H201D) & "已存在。", "add.aspx" & If(ParentId = 0, "", "?parentId=" & ParentId))
                Return
            End If
            Response.Redirect("list.aspx")
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("list.aspx")
        End Sub

    End Class

End Namespace
