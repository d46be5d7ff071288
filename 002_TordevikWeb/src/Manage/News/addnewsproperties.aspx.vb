' Edits a news property through ItemEdit. The overrides name the property store, its list page and
' the "propertyId" query key, and map PropertyName to txtName and Description to txtTips both when
' showing and when reading. With no Accepts override, only the base class's acceptance applies.
Namespace Manage.News

    ''' <summary>~/admin/News/addnewsproperties.aspx: adds a news property; base of its edit page.</summary>
    Public Class addnewsproperties
        Inherits ItemEdit

        Protected WithEvents ValidatorContainer1 As Global.Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack As Global.Tordevik.Control.Button
        Protected WithEvents btnSave As Global.Tordevik.Control.Button
        Protected WithEvents sumSiteSetting As Global.Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtName As Global.Tordevik.Control.TextBox
        Protected WithEvents txtNameTip As HtmlGenericControl
        Protected WithEvents txtTips As Global.Tordevik.Control.TextBox

        Protected Overrides ReadOnly Property Items As Tordevik.DAL.NewsItemBll
            Get
                Return Tordevik.DAL.NewsItemBll.Properties
            End Get
        End Property

        Protected Overrides ReadOnly Property ListUrl As String
            Get
                Return "newspropertieslist.aspx"
            End Get
        End Property

        Protected Overrides ReadOnly Property IdName As String
            Get
                Return "propertyId"
            End Get
        End Property

        Protected Overrides Sub ShowItem(ByVal item As DataRow)
            ' A DBNull description shows as "" because of ToString.
            txtName.Text = item("PropertyName").ToString()
            txtTips.Text = item("Description").ToString()
        End Sub

        Protected Overrides Function ReadItem() As Dictionary(Of String, Object)
            ' Same column names ShowItem reads, so saving writes back what was shown.
            Return New Dictionary(Of String, Object) From {{"PropertyName", txtName.Text}, {"Description", txtTips.Text}}
        End Function

    End Class

End Namespace
