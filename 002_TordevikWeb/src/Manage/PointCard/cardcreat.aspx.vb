' Holds the form shared by the point card pages. cardform fills the type and score lists, turns
' the end date into a value or DBNull, and stores a card from the form's controls. cardcreat adds
' the card number and password, and refuses a number already in use before storing the card with
' id 0. Derived pages reuse SaveCard and ExpireDate and supply only the id, number, password and
' end date themselves.
Namespace Manage.PointCard

    ''' <summary>What the point card pages share: the card's type, score, money, points, lock and end, its store and the way back to the list.</summary>
    Public MustInherit Class cardform
        Inherits Base

        Protected WithEvents drpCardType As DropDownList
        Protected WithEvents drpScoreType As DropDownList
        Protected WithEvents txtGuid As Tordevik.Control.TextBox
        Protected WithEvents txtMoney As Tordevik.Control.TextBox
        Protected WithEvents txtMoneyTip As HtmlGenericControl
        Protected WithEvents txtPoint As Tordevik.Control.TextBox
        Protected WithEvents txtPointTip As HtmlGenericControl
        Protected WithEvents radBtnLstIsLock As RadioButtonList
        Protected WithEvents txtExpireDate As TextBox
        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer3 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer4 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnSave As Tordevik.Control.Button
        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents sumSiteSetting As Tordevik.Control.Validator.ValidatorSummary

        Private Sub cardform_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            ' The base constructor wires this handler before a derived page's own Load handler, so
            ' the lists are filled before updatecard selects values in them.
            If IsPostBack Then Return
            drpCardType.DataSource = New Tordevik.DAL.PointCardBll().GetCardTypes()
            drpCardType.DataBind()
            For Each scoreType As Integer In Tordevik.DAL.PointCardBll.ScoreTypes
                ' Score type 2, for instance, shows as "ExtScore2" with value "2", which SaveCard
                ' later converts back with CInt.
                drpScoreType.Items.Add(New ListItem("ExtScore" & scoreType, scoreType.ToString()))
            Next
        End Sub

        ''' <summary>The end date entered, or DBNull when none.</summary>
        Protected Function ExpireDate() As Object
            If txtExpireDate.Text.Trim() <> "" AndAlso Not IsDate(txtExpireDate.Text) Then ShowMessage("点卡", "结束日期不是日期。", Request.RawUrl)
            ' A blank or whitespace-only entry yields DBNull, so no end date is stored; otherwise
            ' the text is converted with CDate.
            Return If(txtExpireDate.Text.Trim() = "", DBNull.Value, CObj(CDate(txtExpireDate.Text)))
        End Function

        ''' <summary>Stores the card with the form's type, score, money, points and lock.</summary>
        Protected Sub SaveCard(ByVal cardId As Integer, ByVal cardGuid As String, ByVal password As String, ByVal expireDate As Object)
            ' Val reads the leading number of each amount: money "12.5" gives 12.5, an empty box
            ' gives 0, and points "3x" gives 3. The lock is set only when the "1" radio item is
            ' selected.
            Call New Tordevik.DAL.PointCardBll().SaveCard(cardId, cardGuid, password, CInt(drpCardType.SelectedValue), CInt(drpScoreType.SelectedValue), CDec(Val(txtMoney.Text)), CInt(Val(txtPoint.Text)), radBtnLstIsLock.SelectedValue = "1", expireDate)
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("cardlist.aspx")
        End Sub

    End Class

    ''' <summary>~/admin/PointCard/cardcreat.aspx: a new point card (number, password, type, score, money, points, lock, end); a number in use is refused; back to the list.</summary>
    Public Class cardcreat
        Inherits cardform

        Protected WithEvents txtGuidTip As HtmlGenericControl
        Protected WithEvents txtPwd As Tordevik.Control.TextBox
        Protected WithEvents txtPwdTip As HtmlGenericControl
        Protected WithEvents ValidatorContainer2 As Tordevik.Control.Validator.ValidatorContainer

        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            Dim bll As New Tordevik.DAL.PointCardBll()
            ' The trimmed number is both checked and stored, so a value typed with surrounding
            ' spaces still counts as a duplicate.
            If bll.CardExists(txtGuid.Text.Trim()) Then
                ShowMessage("新增点卡", "点卡序号已经存在。", "cardcreat.aspx")
                Return
            End If
            SaveCard(0, txtGuid.Text.Trim(), txtPwd.Text.Trim(), ExpireDate())
            Response.Redirect("cardlist.aspx")
        End Sub

    End Class

End Namespace
