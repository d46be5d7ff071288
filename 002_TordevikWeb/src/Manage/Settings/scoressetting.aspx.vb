' Shows the eight score types saved by updatescoresetting and edits the formula for a user's total
' score. Each type's values are stored under keys such as "score3.txtRate". The Load handler reads
' them in one call and writes them into literals named lab<Part><N>, which it finds by searching
' the control tree recursively. Saving first has Users.ScoreExpression check the formula. Only
' when it returns an expression is the formula stored under "scoressetting.txtFormula". The users'
' totals are recomputed only when chkUpdate is ticked.
Namespace Manage.Settings

    ''' <summary>~/admin/Settings/scoressetting.aspx: the eight score types (each edited on updatescoresetting.aspx?score=N) and the formula of a user's total score, with which the totals may be worked out anew.</summary>
    Public Class scoressetting
        Inherits SettingsForm

        Protected WithEvents Di As HtmlGenericControl
        Protected WithEvents Div1 As HtmlGenericControl
        Protected WithEvents ValidatorContainer19 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents btnSave As Tordevik.Control.Button
        Protected WithEvents chkUpdate As CheckBox
        Protected WithEvents labConment1 As Literal
        Protected WithEvents labConment2 As Literal
        Protected WithEvents labConment3 As Literal
        Protected WithEvents labConment4 As Literal
        Protected WithEvents labConment5 As Literal
        Protected WithEvents labConment6 As Literal
        Protected WithEvents labConment7 As Literal
        Protected WithEvents labConment8 As Literal
        Protected WithEvents labContribute1 As Literal
        Protected WithEvents labContribute2 As Literal
        Protected WithEvents labContribute3 As Literal
        Protected WithEvents labContribute4 As Literal
        Protected WithEvents labContribute5 As Literal
        Protected WithEvents labContribute6 As Literal
        Protected WithEvents labContribute7 As Literal
        Protected WithEvents labContribute8 As Literal
        Protected WithEvents labName1 As Literal
        Protected WithEvents labName2 As Literal
        Protected WithEvents labName3 As Literal
        Protected WithEvents labName4 As Literal
        Protected WithEvents labName5 As Literal
        Protected WithEvents labName6 As Literal
        Protected WithEvents labName7 As Literal
        Protected WithEvents labName8 As Literal
        Protected WithEvents labRate1 As Literal
        Protected WithEvents labRate2 As Literal
        Protected WithEvents labRate3 As Literal
        Protected WithEvents labRate4 As Literal
        Protected WithEvents labRate5 As Literal
        Protected WithEvents labRate6 As Literal
        Protected WithEvents labRate7 As Literal
        Protected WithEvents labRate8 As Literal
        Protected WithEvents labStart1 As Literal
        Protected WithEvents labStart2 As Literal
        Protected WithEvents labStart3 As Literal
        Protected WithEvents labStart4 As Literal
        Protected WithEvents labStart5 As Literal
        Protected WithEvents labStart6 As Literal
        Protected WithEvents labStart7 As Literal
        Protected WithEvents labStart8 As Literal
        Protected WithEvents labUnitage1 As Literal
        Protected WithEvents labUnitage2 As Literal
        Protected WithEvents labUnitage3 As Literal
        Protected WithEvents labUnitage4 As Literal
        Protected WithEvents labUnitage5 As Literal
        Protected WithEvents labUnitage6 As Literal
        Protected WithEvents labUnitage7 As Literal
        Protected WithEvents labUnitage8 As Literal
        Protected WithEvents linkBtnDel1 As LinkButton
        Protected WithEvents linkBtnDel2 As LinkButton
        Protected WithEvents linkBtnDel3 As LinkButton
        Protected WithEvents linkBtnDel4 As LinkButton
        Protected WithEvents linkBtnDel5 As LinkButton
        Protected WithEvents linkBtnDel6 As LinkButton
        Protected WithEvents linkBtnDel7 As LinkButton
        Protected WithEvents linkBtnDel8 As LinkButton
        Protected WithEvents sumSiteSetting As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtFormula As Tordevik.Control.TextBox
        Protected WithEvents txtFormulaTip As HtmlGenericControl

        Private Sub scoressetting_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            ' One read serves all eight types; each full key is looked up below.
            Dim values As Dictionary(Of String, String) = New Tordevik.Config.Settings().GetValues("score")
            ' Pairs by index with fields: entry i names the literal part that shows the control ID
            ' in fields(i).
            Dim literals() As String = {"Name", "Unitage", "Rate", "Start", "Conment", "Contribute"}
            ' These are the control IDs updatescoresetting saves under. For example, i = 4 pairs
            ' "Conment" with "txtComment", so "score2.txtComment" fills labConment2.
            Dim fields() As String = {"txtName", "txtUnit", "txtRate", "txtStart", "txtComment", "txtContribute"}
            ' Eight types times six values: up to 48 lookups, each with a full key such as
            ' "score8.txtStart".
            For score As Integer = 1 To 8
                For i As Integer = 0 To fields.Length - 1
                    Dim value As String = Nothing
                    ' HtmlEncode is used because a Literal writes its Text into the page as
                    ' markup. A type with no saved value leaves its literal as it is in the
                    ' markup.
                    If values.TryGetValue("score" & score & "." & fields(i), value) Then CType(FindLiteral("lab" & literals(i) & score, Me), Literal).Text = Server.HtmlEncode(value)
                Next
            Next
            ' Only the formula box uses the SettingsForm store, so its key is
            ' "scoressetting.txtFormula".
            LoadSettings("scoressetting", txtFormula)
        End Sub

        ''' <summary>The control of this page with the ID, wherever it sits in the master pages' content.</summary>
        Private Shared Function FindLiteral(ByVal id As String, ByVal parent As System.Web.UI.Control) As System.Web.UI.Control
            ' A depth-first search of the whole tree that returns the first control whose ID
            ' matches. Page.FindControl would stop at the naming containers that master-page
            ' content sits in.
            If parent.ID = id Then Return parent
            For Each child As System.Web.UI.Control In parent.Controls
                ' Returns as soon as a subtree finds a match, so a later control with the same ID
                ' is never reached.
                Dim found As System.Web.UI.Control = FindLiteral(id, child)
                If found IsNot Nothing Then Return found
            Next
            Return Nothing
        End Function

        Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            ' Nothing means the formula was refused. Otherwise the stored setting keeps the text
            ' as typed, and UpdateScores receives the returned expression.
            Dim expression As String = Tordevik.MembershipModule.BLL.Users.ScoreExpression(txtFormula.Text)
            ' On a refused formula nothing is saved and no totals are recomputed.
            If expression Is Nothing Then
                ShowMessage("用户积分参数设置", "公式不正确：运算符号限于+、-、*、/、()，积分类型为{@ExtScore1}至{@ExtScore8}。", "scoressetting.aspx")
                Return
            End If
            ' The formula is saved before the recompute, so the stored formula is the one the
            ' recomputed totals used.
            SaveSettings("scoressetting", txtFormula)
            ' The totals are recomputed only when the box is ticked. Otherwise existing totals
            ' stay as they were under any earlier formula.
            If chkUpdate.Checked Then Call New Tordevik.MembershipModule.BLL.Users().UpdateScores(expression)
            ShowMessage("用户积分参数设置", "设置已保存。", "scoressetting.aspx")
        End Sub

    End Class

End Namespace
