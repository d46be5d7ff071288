Namespace Manage.PointCard

    ''' <summary>
    ''' ~/admin/PointCard/cardcreatbatch.aspx: a number of new point cards of one type, score, money, points, lock and end, with
    ''' random passwords of the given length, numbered by new GUIDs or by prefix, a running number from the initial value (filled
    ''' with zeros to the width of the last one if so chosen) and suffix; numbers in use are skipped; back to the list.
    ''' </summary>
    Public Class addcardtypebatch
        Inherits Base

        Protected WithEvents drpCardType As DropDownList
        Protected WithEvents drpScoreType As DropDownList
        Protected WithEvents txtMoney As Tordevik.Control.TextBox
        Protected WithEvents txtMoneyTip As HtmlGenericControl
        Protected WithEvents txtPoint As Tordevik.Control.TextBox
        Protected WithEvents txtPointTip As HtmlGenericControl
        Protected WithEvents radBtnLstIsLock As RadioButtonList
        Protected WithEvents txtExpireDate As TextBox
        Protected WithEvents txtPwdCount As Tordevik.Control.TextBox
        Protected WithEvents txtPwdCountTip As HtmlGenericControl
        Protected WithEvents radBtnGuid As RadioButton
        Protected WithEvents radBtnGuidRule As RadioButton
        Protected WithEvents txtPrefix As Tordevik.Control.TextBox
        Protected WithEvents txtSuffix As Tordevik.Control.TextBox
        Protected WithEvents txtInitialValue As Tordevik.Control.TextBox
        Protected WithEvents txtCardCount As Tordevik.Control.TextBox
        Protected WithEvents txtGuid As Tordevik.Control.TextBox
        Protected WithEvents radBtnIsFillBlankSpaceWithZero As RadioButtonList
        Protected WithEvents Div1 As HtmlGenericControl
        Protected WithEvents Div2 As HtmlGenericControl
        Protected WithEvents Span1 As HtmlGenericControl
        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer3 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer4 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnSave As Tordevik.Control.Button
        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents sumSiteSetting As Tordevik.Control.Validator.ValidatorSummary

        Private Sub addcardtypebatch_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            drpCardType.DataSource = New Tordevik.DAL.PointCardBll().GetCardTypes()
            drpCardType.DataBind()
            For Each scoreType As Integer In Tordevik.DAL.PointCardBll.ScoreTypes
                drpScoreType.Items.Add(New ListItem("ExtScore" & scoreType, scoreType.ToString()))
            Next
        End Sub

        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            Dim bll As New Tordevik.DAL.PointCardBll()
            Dim random As New Random()
            Dim first As Integer = CInt(Val(txtInitialValue.Text))
            Dim count As Integer = CInt(Val(txtCardCount.Text))
            Dim width As Integer = If(radBtnIsFillBlankSpaceWithZero.SelectedIndex = 0, (first + count - 1).ToString().Length, 0)
            Dim expireDate As Object = If(txtExpireDate.Text.Trim() = "", DBNull.Value, CObj(CDate(txtExpireDate.Text)))
            For i As Integer = 0 To count - 1
                Dim cardGuid As String = If(radBtnGuidRule.Checked, txtPrefix.Text.Trim() & (first + i).ToString().PadLeft(width, "0"c) & txtSuffix.Text.Trim(), Guid.NewGuid().ToString("N"))
                If bll.CardExists(cardGuid) Then Continue For
                Dim password As New String(Enumerable.Range(0, CInt(Val(txtPwdCount.Text))).Select(Function(n) ChrW(AscW("0"c) + random.Next(10))).ToArray())
                bll.SaveCard(0, cardGuid, password, CInt(drpCardType.SelectedValue), CInt(drpScoreType.SelectedValue), CDec(Val(txtMoney.Text)), CInt(Val(txtPoint.Text)), radBtnLstIsLock.SelectedValue = "1", expireDate)
            Next
            Response.Redirect("cardlist.aspx")
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("cardlist.aspx")
        End Sub

    End Class

End Namespace
