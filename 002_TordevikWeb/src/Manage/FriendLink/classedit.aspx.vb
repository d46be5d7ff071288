' On the first load, reads the class named by ?classid=, shows its name and fills the form. The
' class id is kept in a hidden field, so a save on postback reads it from there. Both save and
' return end at classlist.aspx.
Namespace Manage.FriendLink

    ''' <summary>~/admin/Link/classedit.aspx?classid=: edits a friend-link class's name and comment.</summary>
    Public Class classedit
        Inherits Base

        Protected WithEvents showClassName As HtmlGenericControl
        Protected WithEvents labName As TextBox
        Protected WithEvents hiddenClassId As HiddenField
        Protected WithEvents labComment As TextBox
        Protected WithEvents btnSave As Tordevik.Control.Button
        Protected WithEvents btnReturn As Tordevik.Control.Button
        Protected WithEvents sumMenu As Tordevik.Control.Validator.ValidatorSummary

        Private ReadOnly Links As New Tordevik.DAL.FriendLinkBll()

        Private Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            ' Val turns a missing or non-numeric classid into 0.
            Dim linkClass As DataRow = Links.GetClass(Val(Request.QueryString("classid")))
            ' Response.Redirect ends the response here, so the lines below never run with a
            ' missing row.
            If linkClass Is Nothing Then Response.Redirect("classlist.aspx")
            hiddenClassId.Value = linkClass("ClassId")
            showClassName.InnerText = linkClass("ClassName")
            labName.Text = linkClass("ClassName")
            labComment.Text = linkClass("Comment")
        End Sub

        Protected Sub btnSave_Click1(ByVal sender As Object, ByVal e As EventArgs)
            ' The id comes from the hidden field that the first load filled.
            Links.UpdateClass(CInt(hiddenClassId.Value), labName.Text, labComment.Text)
            ShowMessage("修改成功", "友情链接分类已保存。", "classlist.aspx")
        End Sub

        Protected Sub btnReturn_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("classlist.aspx")
        End Sub

    End Class

End Namespace
