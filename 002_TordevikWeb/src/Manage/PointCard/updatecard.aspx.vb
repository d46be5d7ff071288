' Loads one card, chosen by the id in the query string, into the card form inherited from
' cardcreat and saves it back under that id.
Namespace Manage.PointCard

    ''' <summary>~/admin/PointCard/updatecard.aspx?id=CardId: edits a point card, its number kept; back to the list.</summary>
    Public Class updatecard
        Inherits cardcreat

        Protected WithEvents literalGuid As Literal

        Private Sub updatecard_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            ' Val makes a missing or non-numeric id 0.
            Dim card As DataRow = New Tordevik.DAL.PointCardBll().GetCard(CInt(Val(Request.QueryString("id"))))
            If card Is Nothing Then
                ShowMessage("修改点卡", "点卡不存在。", "cardlist.aspx")
                Return
            End If
            literalGuid.Text = Server.HtmlEncode(CStr(card("CardGuid")))
            txtPwd.Text = CStr(card("CardPassword"))
            drpCardType.SelectedValue = card("CardTypeId").ToString()
            drpScoreType.SelectedValue = card("ScoreType").ToString()
            txtMoney.Text = CDec(card("Money")).ToString("0.##")
            txtPoint.Text = card("Point").ToString()
            radBtnLstIsLock.SelectedValue = If(CBool(card("IsLock")), "1", "0")
            ' Dates are written as yyyy-MM-dd and a missing one as blank, which ExpireDate turns
            ' back into DBNull on save.
            txtExpireDate.Text = If(IsDBNull(card("ExpireDate")), "", CDate(card("ExpireDate")).ToString("yyyy-MM-dd"))
        End Sub

        Protected Shadows Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            ' No number is passed and no duplicate check is made, since the number is shown here
            ' only as text.
            SaveCard(CInt(Val(Request.QueryString("id"))), Nothing, txtPwd.Text.Trim(), ExpireDate())
            Response.Redirect("cardlist.aspx")
        End Sub

    End Class

End Namespace
