' Applies a signed change to the user's main score or to one of the eight extended scores through
' Users.ChangeScore, together with the reason. It then moves to that user's viewscore page. The
' type parameter decides the sign. IsMinus is read both when the labels are set and when the
' change is saved, so the save depends on the query string the postback keeps.
Namespace Manage.Users

    ''' <summary>~/admin/Users/addminusscore.aspx?userId=N&amp;type=add|minus: adds to (or, type minus, takes from) one of the user's scores, with the reason.</summary>
    Public Class addminusscore
        Inherits Base

        Protected WithEvents ValidatorContainer2 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents btnSave As Tordevik.Control.Button
        Protected WithEvents drpScoreType As DropDownList
        Protected WithEvents literalTitle As Literal
        Protected WithEvents literalType As Literal
        Protected WithEvents literalUsername As Literal
        Protected WithEvents sumSiteSetting As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtReason As Tordevik.Control.TextBox
        Protected WithEvents txtScore As Tordevik.Control.TextBox
        Protected WithEvents txtScoreTip As HtmlGenericControl

        Private ReadOnly Property IsMinus As Boolean
            Get
                ' Only the exact value "minus" subtracts; any other type, or none, adds.
                Return Request.QueryString("type") = "minus"
            End Get
        End Property

        Private Sub addminusscore_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            Dim user = New Tordevik.MembershipModule.BLL.Users().GetUserInfo(GetInt("userId", 0))
            If user Is Nothing Then ShowMessage("用户不存在", "没有这个用户。", "~/admin/Users/list.aspx")
            literalUsername.Text = HttpUtility.HtmlEncode(user.UserName)
            literalType.Text = If(IsMinus, "扣分", "加分")
            If literalTitle IsNot Nothing Then literalTitle.Text = literalType.Text
            ' The item values are the score index that ChangeScore receives: 0 for the main score,
            ' and 1 to 8 for ExtScore1 to ExtScore8.
            drpScoreType.Items.Add(New ListItem("积分", "0"))
            For i As Integer = 1 To 8
                drpScoreType.Items.Add(New ListItem("积分" & i, i.ToString()))
            Next
        End Sub

        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            ' CInt raises an exception on text that is not a number, so this relies on page
            ' validation having passed. On a minus page the code below turns 5 into -5.
            Dim change As Integer = CInt(txtScore.Text)
            Call New Tordevik.MembershipModule.BLL.Users().ChangeScore(GetInt("userId", 0), CInt(drpScoreType.SelectedValue), If(IsMinus, -change, change), txtReason.Text.Trim(), False)
            ShowMessage("保存成功", "积分已更改。", "~/admin/Users/viewscore.aspx?userId=" & GetInt("userId", 0))
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("list.aspx")
        End Sub

    End Class

End Namespace
