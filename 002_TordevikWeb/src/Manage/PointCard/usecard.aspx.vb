' Applies a point card to a user. The first GET may prefill the user name from the userId query
' value and the card number from the id query value. The save hands the number, password, user
' name and reason to PointCardBll.UseCard. UseCard returns Nothing on success and a message
' otherwise; the message is shown before going back to this page, or to the card list on success.
Namespace Manage.PointCard

    ''' <summary>~/admin/PointCard/usecard.aspx[?id=CardId, whose number it shows]: uses a point card (number and password) for a user, whose score takes its points; shows the outcome.</summary>
    Public Class usercard
        Inherits Base

        Protected WithEvents txtCardGuid As Tordevik.Control.TextBox
        Protected WithEvents txtCardPwd As Tordevik.Control.TextBox
        Protected WithEvents txtUserName As Tordevik.Control.TextBox
        Protected WithEvents txtUserNameTip As HtmlGenericControl
        Protected WithEvents txtReason As Tordevik.Control.TextBox
        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnSave As Tordevik.Control.Button
        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents sumSiteSetting As Tordevik.Control.Validator.ValidatorSummary

        Private Sub usercard_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim user As Tordevik.MembershipModule.Entity.UserInfo = New Tordevik.MembershipModule.BLL.Users().GetUserInfo(GetInt("userId", 0))
            If user IsNot Nothing Then txtUserName.Text = user.UserName
            ' Without an id, the number is left for the user to type; an unknown id also leaves it
            ' blank.
            If Request.QueryString("id") Is Nothing Then Return
            Dim card As DataRow = New Tordevik.DAL.PointCardBll().GetCard(CInt(Val(Request.QueryString("id"))))
            If card Is Nothing Then Return
            txtCardGuid.Text = CStr(card("CardGuid"))
        End Sub

        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            Dim refusal As String = New Tordevik.DAL.PointCardBll().UseCard(txtCardGuid.Text.Trim(), txtCardPwd.Text.Trim(), txtUserName.Text.Trim(), txtReason.Text.Trim())
            If refusal Is Nothing Then
                ShowMessage("点卡充值", "充值成功。", "cardlist.aspx")
            Else
                ' The return address carries no id, so the card number is not prefilled again.
                ShowMessage("点卡充值", refusal, "usecard.aspx")
            End If
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("cardlist.aspx")
        End Sub

    End Class

End Namespace
