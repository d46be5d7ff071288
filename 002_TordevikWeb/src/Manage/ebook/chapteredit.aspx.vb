Namespace Manage.ebook

    ''' <summary>~/admin/ebook/chapteredit.aspx?chapterId=C: chapter C edited, in the form of <see cref="chapteradd"/>.</summary>
    Public Class chapteredit
        Inherits chapteradd

        Private Sub chapteredit_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If GetInt("chapterId", 0) = 0 Then ShowMessage("修改章节", "该章节不存在。", "booklist.aspx")
        End Sub

    End Class

End Namespace
