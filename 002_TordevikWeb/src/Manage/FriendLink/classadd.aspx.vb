' Adds a friend-link class with FriendLinkBll, recording the signed-in user's name as its creator.
' It then reports through ShowMessage, whose link goes back to classlist.aspx.
Namespace Manage.FriendLink

    ''' <summary>~/admin/Link/classadd.aspx: adds a friend-link class, created by the signed-in user.</summary>
    Public Class classadd
        Inherits Base

        Protected WithEvents labName As TextBox
        Protected WithEvents labComment As TextBox
        Protected WithEvents btnSave As Tordevik.Control.Button
        Protected WithEvents btnReturn As Tordevik.Control.Button
        Protected WithEvents sumMenu As Tordevik.Control.Validator.ValidatorSummary

        Protected Sub btnSave_Click1(ByVal sender As Object, ByVal e As EventArgs)
            ' Call is needed because this statement begins with New.
            Call New Tordevik.DAL.FriendLinkBll().AddClass(labName.Text, labComment.Text, CurrentUser.UserName)
            ShowMessage("添加成功", "友情链接分类已添加。", "classlist.aspx")
        End Sub

        Protected Sub btnReturn_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("classlist.aspx")
        End Sub

    End Class

End Namespace
