' Reuses the add page's save with the query-string id and, on the first GET, fills the name and
' comment from the stored type.
Namespace Manage.PointCard

    ''' <summary>~/admin/PointCard/updatecardtype.aspx?id=CardTypeId: renames a point card type; back to the list.</summary>
    Public Class updatecardtype
        Inherits addcardtype

        Protected Overrides ReadOnly Property CardTypeId As Integer
            Get
                ' Val turns a missing or non-numeric id into 0.
                Return CInt(Val(Request.QueryString("id")))
            End Get
        End Property

        Private Sub updatecardtype_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim cardType As DataRow = New Tordevik.DAL.PointCardBll().GetCardType(CardTypeId)
            If cardType Is Nothing Then
                ShowMessage("修改点卡类型", "点卡类型不存在。", "cardtypelist.aspx")
                Return
            End If
            txtName.Text = CStr(cardType("CardTypeName"))
            ' Convert.ToString turns a null comment into an empty string.
            txtTips.Text = Convert.ToString(cardType("Comment"))
        End Sub

    End Class

End Namespace
