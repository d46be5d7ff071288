' Edits a news author through the shared ItemEdit page: the properties name the author store, the
' list page and the id's query key. ShowItem copies a stored row into the text boxes, and ReadItem
' returns them under the same column names, so a load-and-save round trip keeps every field.
' Accepts adds a check on the user name.
Namespace Manage.News

    ''' <summary>~/admin/News/addnewsauthor.aspx?authorId=N: adds an author, or edits the one of authorId, then goes back to returnUrl.</summary>
    Partial Public Class addnewsauthor
        Inherits ItemEdit

        Protected Overrides ReadOnly Property Items As Tordevik.DAL.NewsItemBll
            Get
                Return Tordevik.DAL.NewsItemBll.Authors
            End Get
        End Property

        Protected Overrides ReadOnly Property ListUrl As String
            Get
                Return "newsauthorlist.aspx"
            End Get
        End Property

        Protected Overrides ReadOnly Property IdName As String
            Get
                Return "authorId"
            End Get
        End Property

        Protected Overrides Sub ShowItem(ByVal item As DataRow)
            ' ToString turns a DBNull column into "", so empty columns show blank boxes.
            txtAuthorName.Text = item("AuthorName").ToString()
            txtUserName.Text = item("UserName").ToString()
            txtSite.Text = item("Site").ToString()
            txtRealName.Text = item("RealName").ToString()
            txtTel.Text = item("Tel").ToString()
            txtMobile.Text = item("Mobile").ToString()
            txtEmail.Text = item("Email").ToString()
            txtQQ.Text = item("QQ").ToString()
            txtMSN.Text = item("MSN").ToString()
            txtRemark.Text = item("Remark").ToString()
        End Sub

        Protected Overrides Function ReadItem() As Dictionary(Of String, Object)
            Return New Dictionary(Of String, Object) From {{"AuthorName", txtAuthorName.Text}, {"UserName", txtUserName.Text}, {"Site", txtSite.Text}, {"RealName", txtRealName.Text}, {"Tel", txtTel.Text}, {"Mobile", txtMobile.Text}, {"Email", txtEmail.Text}, {"QQ", txtQQ.Text}, {"MSN", txtMSN.Text}, {"Remark", txtRemark.Text}}
        End Function

        ''' <summary>A user name, when given, is that of a user.</summary>
        Protected Overrides Function Accepts() As Boolean
            ' An empty user name is accepted without a lookup. Otherwise the name must belong to a
            ' user; if not, the result of Refuse is returned, and that call carries the message
            ' for ValidatorContainer2.
            Return txtUserName.Text = "" OrElse New Tordevik.MembershipModule.BLL.Users().GetUserInfo(txtUserName.Text) IsNot Nothing OrElse Refuse(ValidatorContainer2, "用户名不存在。")
        End Function

    End Class

End Namespace
