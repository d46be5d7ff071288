' Shows one form that either creates a content survey item or edits an existing one, chosen by
' whether the query string carries an itemId. On the first request the load handler stores the
' survey id in view state. When editing, it then reads the item, replaces that survey id with the
' item's own and fills the boxes. OK saves through a single SaveItem call, which gets item id 0
' for a new item, and returns to the item list of the same survey. Back returns there without
' saving.
Namespace Manage.ContentSurvey

    ''' <summary>~/admin/ContentSurvey/contentitemadd.aspx?surveyId=N: a new item of content survey N;
    ''' contentitemedit.aspx?itemId=M edits item M with the same form. In the yes/no list "0" is yes.</summary>
    Public Class contentitemadd
        Inherits Base

        Protected WithEvents ValidatorContainer1, ValidatorContainer2 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents btnBack, btnOk As Tordevik.Control.Button
        Protected WithEvents rblIsEnable As RadioButtonList
        Protected WithEvents summary1 As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtItemName, txtShowOrder As TextBox
        Protected WithEvents txtItemNameTip, txtShowOrderTip As HtmlGenericControl

        ''' <summary>
        ''' Read from the query string on every request, so a postback keeps working on the same
        ''' item; 0, the default handed to GetInt, is what the page treats as a new item.
        ''' </summary>
        Private ReadOnly Property ItemId As Integer
            Get
                Return GetInt("itemId", 0)
            End Get
        End Property

        ''' <summary>The item's content survey: kept in the view state, from query string surveyId or the item edited.</summary>
        Private Property SurveyId As Integer
            Get
                ' CInt of an absent view state entry gives 0, so a read before Load has stored the
                ' id yields 0 rather than failing.
                Return CInt(ViewState("SurveyId"))
            End Get
            Set(ByVal value As Integer)
                ViewState("SurveyId") = value
            End Set
        End Property

        Private Sub contentitemadd_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If IsPostBack Then Return
            SurveyId = GetInt("surveyId", 0)
            If ItemId = 0 Then Return
            Dim item As DataRow = New Tordevik.DAL.ContentSurveyBll().GetItem(ItemId)
            If item Is Nothing Then
                ShowMessage("修改内容调查选项", "该选项不存在。", "contentlist.aspx")
                Return
            End If
            ' Taken from the row so that OK and Back return to the item's own survey even when the
            ' URL has no surveyId.
            SurveyId = CInt(item("SurveyId"))
            txtItemName.Text = item("ItemName")
            txtShowOrder.Text = item("ShowOrder").ToString()
            ' True IsEnable selects "0", matching btnOk_Click, which saves SelectedValue = "0" as
            ' enabled.
            rblIsEnable.SelectedValue = If(CBool(item("IsEnable")), "0", "1")
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            ' Val reads leading digits and gives 0 when there are none, e.g. "12abc" becomes 12,
            ' so the order converts without throwing.
            Call New Tordevik.DAL.ContentSurveyBll().SaveItem(ItemId, SurveyId, txtItemName.Text, CInt(Val(txtShowOrder.Text)), rblIsEnable.SelectedValue = "0")
            Response.Redirect("contentitemlist.aspx?surveyId=" & SurveyId)
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("contentitemlist.aspx?surveyId=" & SurveyId)
        End Sub

    End Class

    ''' <summary>~/admin/ContentSurvey/contentitemedit.aspx?itemId=M: the form of <see cref="contentitemadd"/> on item M.</summary>
    Public Class contentitemedit
        Inherits contentitemadd
    End Class

End Namespace
