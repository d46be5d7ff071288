' Edits an existing ad by reusing the add form. AdsId comes from the query string and AdsType from
' a hidden field, so the type chosen at creation is kept instead of being read from the posted
' adstype field. On first load the hidden field is filled first, and only then are the inputs from
' TypeInputs walked in TypeColumns order to copy each column into its input, the reverse of the
' save loop. Save and Back reuse the base handlers.
Namespace Manage.Advertisement

    ''' <summary>~/admin/Advertisement/updatead.aspx?id=AdsId: edits an ad, its type kept; back to the list.</summary>
    Public Class updatead
        Inherits addad

        Protected WithEvents HiddenFieldAdsType As HiddenField
        Protected WithEvents NameValidator As Tordevik.Control.Validator.InputStringClientValidator
        Protected WithEvents PriceValidator As Tordevik.Control.Validator.CustomClientValidator
        Protected WithEvents ExpireDateValidator As Tordevik.Control.Validator.CustomClientValidator
        Protected WithEvents Type1TargetCurrentItem As ListItem
        Protected WithEvents Type1TargetNewItem As ListItem
        Protected WithEvents Type1ClickStatOnItem As ListItem
        Protected WithEvents Type1ClickStatOffItem As ListItem
        Protected WithEvents Type5TargetCurrentItem As ListItem
        Protected WithEvents Type5TargetNewItem As ListItem
        Protected WithEvents Type5ClickStatOnItem As ListItem
        Protected WithEvents Type5ClickStatOffItem As ListItem

        Protected Overrides ReadOnly Property AdsId As Integer
            Get
                Return CInt(Val(Request.QueryString("id")))
            End Get
        End Property

        Protected Overrides ReadOnly Property AdsType As Integer
            Get
                ' Val turns an empty hidden field into 0.
                Return CInt(Val(HiddenFieldAdsType.Value))
            End Get
        End Property

        ''' <summary>The compiled page wires no handlers to its buttons.</summary>
        Private Sub updatead_Init(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Init
            AddHandler btnSave.Click, AddressOf btnSave_Click
            AddHandler btnBack.Click, AddressOf btnBack_Click
        End Sub

        Private Sub updatead_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim bll As New Tordevik.DAL.AdsBll()
            Dim ad As DataRow = bll.GetAd(AdsId)
            If ad Is Nothing Then
                ShowMessage("修改广告", "广告不存在。", "adlist.aspx")
                Return
            End If
            ' This must come before TypeInputs below, because AdsType reads this field. If it were
            ' left empty the type would be 0, and the Case Else inputs would be filled.
            HiddenFieldAdsType.Value = ad("AdsType").ToString()
            txtName.Text = CStr(ad("AdsName"))
            Dim inputs As WebControl() = TypeInputs(AdsType)
            For i As Integer = 0 To TypeColumns.Length - 1
                If TypeOf inputs(i) Is ListControl Then
                    ' Slot 7 takes "1" or "0" from EnableClickStat. The target slot takes
                    ' LinkTarget as stored, and a null gives an empty string.
                    CType(inputs(i), ListControl).SelectedValue = If(i = 7, If(CBool(ad("EnableClickStat")), "1", "0"), Convert.ToString(ad("LinkTarget")))
                ElseIf inputs(i) IsNot Nothing Then
                    ' Convert.ToString turns DBNull into an empty string, so a null column leaves
                    ' its box empty.
                    CType(inputs(i), TextBox).Text = Convert.ToString(ad(TypeColumns(i)))
                End If
            Next
            ' Dates are written as yyyy-MM-dd HH:mm:ss so that IsDate accepts them again when the
            ' form is saved.
            txtStartDate.Text = If(IsDBNull(ad("StartDate")), "", CDate(ad("StartDate")).ToString("yyyy-MM-dd HH:mm:ss"))
            txtExpireDate.Text = CDate(ad("ExpireDate")).ToString("yyyy-MM-dd HH:mm:ss")
            chkIsEnable.Checked = CBool(ad("IsEnable"))
            CheckBoxStatViewCount.Checked = CBool(ad("StatViewCount"))
            ' Price keeps at most two decimals and drops trailing zeros: 12.50 shows as 12.5 and
            ' 30.00 as 30.
            txtPrice.Text = CDec(ad("Price")).ToString("0.##")
            txtShowOrder.Text = ad("ShowOrder").ToString()
            ' Rebuilds the comma-separated codes that the save handler passes on from valPosition.
            valPosition.Text = String.Join(",", bll.GetAdPositions(AdsId).Rows.Cast(Of DataRow)().Select(Function(p) CStr(p("PositionGuid"))))
        End Sub

    End Class

End Namespace
