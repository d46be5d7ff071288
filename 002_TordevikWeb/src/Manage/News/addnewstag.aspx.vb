' Edits a news tag through ItemEdit. The overrides name the tag store, its list page and the
' "tagId" query key, and map Tag and ShowOrder to the two text boxes. Accepts refuses a name that
' Exists reports as already stored.
Namespace Manage.News

    ''' <summary>~/admin/News/addnewstag.aspx: adds a news tag (keyword); base of its edit page.</summary>
    Public Class addnewstag
        Inherits ItemEdit

        Protected WithEvents ValidatorContainer1 As Global.Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer2 As Global.Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack As Global.Tordevik.Control.Button
        Protected WithEvents btnSave As Global.Tordevik.Control.Button
        Protected WithEvents sumSiteSetting As Global.Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtName As Global.Tordevik.Control.TextBox
        Protected WithEvents txtNameTip As HtmlGenericControl
        Protected WithEvents txtShowOrder As Global.Tordevik.Control.TextBox
        Protected WithEvents txtShowOrderTip As HtmlGenericControl

        Protected Overrides ReadOnly Property Items As Tordevik.DAL.NewsItemBll
            Get
                Return Tordevik.DAL.NewsItemBll.Tags
            End Get
        End Property

        Protected Overrides ReadOnly Property ListUrl As String
            Get
                Return "newstaglist.aspx"
            End Get
        End Property

        Protected Overrides ReadOnly Property IdName As String
            Get
                Return "tagId"
            End Get
        End Property

        Protected Overrides Sub ShowItem(ByVal item As DataRow)
            txtName.Text = item("Tag").ToString()
            txtShowOrder.Text = item("ShowOrder").ToString()
        End Sub

        Protected Overrides Function ReadItem() As Dictionary(Of String, Object)
            ' CInt needs numeric text in txtShowOrder.
            Return New Dictionary(Of String, Object) From {{"Tag", txtName.Text}, {"ShowOrder", CInt(txtShowOrder.Text)}}
        End Function

        ''' <summary>No two tags have one name.</summary>
        Protected Overrides Function Accepts() As Boolean
            ' Exists receives the name and ItemId. When it reports a match, the result of Refuse
            ' is returned with the message placed at ValidatorContainer1.
            Return Not Items.Exists("Tag", txtName.Text, ItemId) OrElse Refuse(ValidatorContainer1, "关键字已存在")
        End Function

    End Class

End Namespace
