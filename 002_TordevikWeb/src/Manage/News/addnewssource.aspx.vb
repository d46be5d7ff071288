' Edits a news source through ItemEdit. The overrides name the source store, its list page and the
' "sourceId" query key, and map the single SourceName column to txtSource. addnews's RememberNames
' adds to this same store, keyed by SourceName.
Namespace Manage.News

    ''' <summary>~/admin/News/addnewssource.aspx: adds a news source; base of its edit page.</summary>
    Public Class addnewssource
        Inherits ItemEdit

        Protected WithEvents ValidatorContainer1 As Global.Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack As Global.Tordevik.Control.Button
        Protected WithEvents btnSave As Global.Tordevik.Control.Button
        Protected WithEvents sumSiteSetting As Global.Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtSource As Global.Tordevik.Control.TextBox
        Protected WithEvents txtSourceTip As HtmlGenericControl

        Protected Overrides ReadOnly Property Items As Tordevik.DAL.NewsItemBll
            Get
                Return Tordevik.DAL.NewsItemBll.Sources
            End Get
        End Property

        Protected Overrides ReadOnly Property ListUrl As String
            Get
                Return "newssourcelist.aspx"
            End Get
        End Property

        Protected Overrides ReadOnly Property IdName As String
            Get
                Return "sourceId"
            End Get
        End Property

        Protected Overrides Sub ShowItem(ByVal item As DataRow)
            txtSource.Text = item("SourceName").ToString()
        End Sub

        Protected Overrides Function ReadItem() As Dictionary(Of String, Object)
            ' The only value stored is the name, under the column ShowItem reads.
            Return New Dictionary(Of String, Object) From {{"SourceName", txtSource.Text}}
        End Function

    End Class

End Namespace
