Namespace Manage.PointCard

    ''' <summary>
    ''' ~/admin/PointCard/cardcreatbatch.aspx: a number of new point cards of one type, score, money, points, lock and end, with
    ''' random passwords of the given length, numbered by new GUIDs or by prefix, a running number from the initial value (filled
    ''' with zeros to the width of the last one if so chosen) and suffix; numbers in use are skipped; back to the list.
    ''' </summary>
    Public Class addcardtypebatch
        Inherits cardform

        Protected WithEvents txtPwdCount As Tordevik.Control.TextBox
        Protected WithEvents txtPwdCountTip As HtmlGenericControl
        Protected WithEvents radBtnGuid As RadioButton
        Protected WithEvents radBtnGuidRule As RadioButton
        Protected WithEvents txtPrefix As Tordevik.Control.TextBox
        Protected WithEvents txtSuffix As Tordevik.Control.TextBox
        Protected WithEvents txtInitialValue As Tordevik.Control.TextBox
        Protected WithEvents txtCardCount As Tordevik.Control.TextBox
        Protected WithEvents radBtnIsFillBlankSpaceWithZero As RadioButtonList
        Protected WithEvents Div1 As HtmlGenericControl
        Protected WithEvents Div2 As HtmlGenericControl
        Protected WithEvents Span1 As HtmlGenericControl

        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            Dim bll As New Tordevik.DAL.PointCardBll()
            Dim random As New Random()
            Dim first As Integer = CInt(Val(txtInitialValue.Text))
            Dim count As Integer = CInt(Val(txtCardCount.Text))
            Dim width As Integer = If(radBtnIsFillBlankSpaceWithZero.SelectedIndex = 0, (first + count - 1).ToString().Length, 0)
            Dim expires As Object = ExpireDate()
            For i As Integer = 0 To count - 1
                Dim cardGuid As String = If(radBtnGuidRule.Checked, txtPrefix.Text.Trim() & (first + i).ToString().PadLeft(width, "0"c) & txtSuffix.Text.Trim(), Guid.NewGuid().ToString("N"))
                If bll.CardExists(cardGuid) Then Continue For
                Dim password As New String(Enumerable.Range(0, CInt(Val(txtPwdCount.Text))).Select(Function(n) ChrW(AscW("0"c) + random.Next(10))).ToArray())
                SaveCard(0, cardGuid, password, expires)
            Next
            Response.Redirect("cardlist.aspx")
        End Sub

    End Class

End Namespace
