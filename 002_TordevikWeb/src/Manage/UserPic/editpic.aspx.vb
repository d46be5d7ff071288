' Updates an avatar by reusing addpic's save and back handlers. It only supplies the id from the
' query string and prefills the boxes.
Namespace Manage.UserPic

    ''' <summary>~/admin/UserPic/editpic.aspx?id=N: edits an avatar.</summary>
    Public Class editpic
        Inherits addpic

        Protected Overrides ReadOnly Property PicId As Integer
            Get
                Return GetInt("id", 0)
            End Get
        End Property

        Private Sub editpic_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' Fills the boxes only on the first request, so a postback keeps what the user typed.
            If IsPostBack Then Return
            Dim pic As DataRow = New Tordevik.MembershipModule.BLL.UserPics().GetPic(PicId)
            If pic Is Nothing Then ShowMessage("头像不存在", "没有这个头像。", "list.aspx")
            txtUrl.Text = CStr(pic("Url"))
            txtOrder.Text = pic("Order").ToString()
        End Sub

    End Class

End Namespace
