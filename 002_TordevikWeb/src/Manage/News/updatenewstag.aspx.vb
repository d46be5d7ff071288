Namespace Manage.News

    ''' <summary>~/admin/News/updatenewstag.aspx?tagId=N: edits a news tag.</summary>
    Public Class updatenewstag
        Inherits addnewstag

        ''' <summary>The name the tag had, which the browser's check of a taken name lets pass.</summary>
        Protected WithEvents txtNameOld As HiddenField

        Protected Overrides Sub ShowItem(ByVal item As DataRow)
            MyBase.ShowItem(item)
            txtNameOld.Value = txtName.Text
        End Sub

    End Class

End Namespace
