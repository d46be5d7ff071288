Namespace Manage.ebook

    ''' <summary>~/admin/ebook/categoryedit.aspx?categoryId=N&amp;returnUrl=U: category N edited, in the form of <see cref="categoryadd"/>.</summary>
    Public Class categoryedit
        Inherits categoryadd

        Private Sub categoryedit_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If GetInt("categoryId", 0) = 0 Then ShowMessage("修改分类", "该分类不存在。", "categorylist.aspx")
        End Sub

    End Class

End Namespace
