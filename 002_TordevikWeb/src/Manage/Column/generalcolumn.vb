' generalcolumnform extends columnform's ShowNode and ReadNode with a content column's fields,
' calling the base first so the shared fields are handled there. ShowNode also fills the role,
' vote-group, field-class and score-type lists before selecting the node's values, and ReadNode
' reads the same controls back. The add page shows a blank node under the query's parentId and
' saves a new node with the typed code and chosen model. The edit page shows the queried column,
' with code and model read-only, and reloads it by columnId before saving, so only the form's
' fields change.
Namespace Manage.Column

    ''' <summary>What the add and edit pages of a content column share: the form's controls and their move to and from the column.</summary>
    Public MustInherit Class generalcolumnform
        Inherits columnform

        Protected WithEvents Button5 As Tordevik.Control.Button
        Protected WithEvents Button6 As Tordevik.Control.Button
        Protected WithEvents DropDownListVoteGroup As DropDownList
        Protected WithEvents RadioButton1 As RadioButton
        Protected WithEvents RadioButton2 As RadioButton
        Protected WithEvents RadioButton3 As RadioButton
        Protected WithEvents RadioButton4 As RadioButton
        Protected WithEvents RadioButton5 As RadioButton
        Protected WithEvents RadioButton6 As RadioButton
        Protected WithEvents RadioButton7 As RadioButton
        Protected WithEvents ScriptManagerProxy1 As ScriptManagerProxy
        Protected WithEvents ValidatorContainer12 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer13 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer14 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer15 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents dplFieldClass As DropDownList
        Protected WithEvents dropScordType As DropDownList
        Protected WithEvents dropUserGroup As CheckBoxList
        Protected WithEvents rblAllowComment As RadioButtonList
        Protected WithEvents rblAllowContent As RadioButtonList
        Protected WithEvents rblAllowContribute As RadioButtonList
        Protected WithEvents rblIsContentDynamicView As RadioButtonList
        Protected WithEvents rblIsListDynamicView As RadioButtonList
        Protected WithEvents rdpurView As RadioButtonList
        Protected WithEvents txtAwardScord As TextBox
        Protected WithEvents txtAwardScordTip As HtmlGenericControl
        Protected WithEvents txtColumnHtmlPageName As TextBox
        Protected WithEvents txtContentDynamicTempletPage As TextBox
        Protected WithEvents txtContentHtmlPagePathRule As TextBox
        Protected WithEvents txtContentHtmlTempletPage As TextBox
        Protected WithEvents txtContentPosition As TextBox
        Protected WithEvents txtHours As TextBox
        Protected WithEvents txtHoursDiv As HtmlGenericControl
        Protected WithEvents txtListDynamicTempletPage As TextBox
        Protected WithEvents txtListHtmlTempletPage As TextBox
        Protected WithEvents txtMetaDescription As TextBox
        Protected WithEvents txtMetaKeywords As TextBox
        Protected WithEvents txtMinScore As TextBox
        Protected WithEvents txtNaviPosition As TextBox
        Protected WithEvents txtPercentage As TextBox
        Protected WithEvents txtPercentageTip As HtmlGenericControl
        Protected WithEvents txtSpendScore As TextBox
        Protected WithEvents txtSpendScoreTip As HtmlGenericControl
        Protected WithEvents txtTimes As TextBox

        Protected Overrides Sub ShowNode(ByVal node As Tordevik.Entity.Node)
            ' The base call fills the name, parent, alias, picture, introduction, order and the
            ' two switches shared by every column type.
            MyBase.ShowNode(node)
            txtNaviPosition.Text = node.NaviPosition
            txtContentPosition.Text = node.ContentPosition
            txtMetaKeywords.Text = node.MetaKeywords
            txtMetaDescription.Text = node.MetaDescription
            ' The contribute list's values are reversed: 0 stands for yes.
            rblAllowContribute.SelectedValue = If(node.AllowContribute, "0", "1")
            rblAllowComment.SelectedValue = If(node.AllowComment, "1", "0")
            rblAllowContent.SelectedValue = If(node.AllowContent, "1", "0")
            rblIsListDynamicView.SelectedValue = If(node.IsListDynamicView, "1", "0")
            txtListDynamicTempletPage.Text = node.ListDynamicTempletPage
            txtListHtmlTempletPage.Text = node.ListHtmlTempletPage
            txtColumnHtmlPageName.Text = node.ColumnHtmlPageName
            rblIsContentDynamicView.SelectedValue = If(node.IsContentDynamicView, "1", "0")
            txtContentDynamicTempletPage.Text = node.ContentDynamicTempletPage
            txtContentHtmlTempletPage.Text = node.ContentHtmlTempletPage
            txtContentHtmlPagePathRule.Text = node.ContentHtmlPagePathRule
            ' Each stored value set through SelectedValue here must be one of the list's items, or
            ' the assignment throws.
            rdpurView.SelectedValue = node.PurviewType.ToString()
            ' Roles are matched by id within the comma-separated UserGroups text.
            ShowRoles(dropUserGroup, node.UserGroups)
            ShowVoteGroups(DropDownListVoteGroup, node.VoteGroupId)
            ' The "0" item lets a column without a field class be shown as such.
            dplFieldClass.Items.Add(New ListItem("不使用", "0"))
            For Each fieldClass As DataRow In New Tordevik.DAL.CustomFieldBll().GetClasses().Rows
                dplFieldClass.Items.Add(New ListItem(fieldClass("ClassName").ToString(), fieldClass("FieldClassId").ToString()))
            Next
            dplFieldClass.SelectedValue = node.FieldClassId.ToString()
            txtAwardScord.Text = node.AwardScore.ToString()
            txtSpendScore.Text = node.SpendScore.ToString()
            ' Each score type number becomes an item labelled "ExtScore" plus the number, e.g. 2
            ' gives "ExtScore2" with value "2".
            For Each scoreType As Integer In Tordevik.DAL.PointCardBll.ScoreTypes
                dropScordType.Items.Add(New ListItem("ExtScore" & scoreType, scoreType.ToString()))
            Next
            dropScordType.SelectedValue = node.ScoreType.ToString()
            ' ChargeMode counts from 1, so mode 3 checks RadioButton3; a mode outside 1 to 7 falls
            ' outside the array.
            ChargeChoices()(node.ChargeMode - 1).Checked = True
            txtHours.Text = node.ChargeHours.ToString()
            txtTimes.Text = node.ChargeTimes.ToString()
            txtMinScore.Text = node.MinScore.ToString()
            txtPercentage.Text = node.Percentage.ToString()
        End Sub

        ''' <summary>The choices of how reading is charged, by their number.</summary>
        Private Function ChargeChoices() As RadioButton()
            ' A new array on each call, in number order, so index i stands for charge mode i + 1.
            Return {RadioButton1, RadioButton2, RadioButton3, RadioButton4, RadioButton5, RadioButton6, RadioButton7}
        End Function

        Protected Overrides Sub ReadNode(ByVal node As Tordevik.Entity.Node)
            MyBase.ReadNode(node)
            node.NaviPosition = txtNaviPosition.Text.Trim()
            node.ContentPosition = txtContentPosition.Text.Trim()
            node.MetaKeywords = txtMetaKeywords.Text.Trim()
            node.MetaDescription = txtMetaDescription.Text.Trim()
            ' Mirrors ShowNode's reversed values: "0" reads back as True.
            node.AllowContribute = rblAllowContribute.SelectedValue = "0"
            node.AllowComment = rblAllowComment.SelectedValue <> "0"
            node.AllowContent = rblAllowContent.SelectedValue <> "0"
            node.IsListDynamicView = rblIsListDynamicView.SelectedValue <> "0"
            node.ListDynamicTempletPage = txtListDynamicTempletPage.Text.Trim()
            node.ListHtmlTempletPage = txtListHtmlTempletPage.Text.Trim()
            node.ColumnHtmlPageName = txtColumnHtmlPageName.Text.Trim()
            node.IsContentDynamicView = rblIsContentDynamicView.SelectedValue <> "0"
            node.ContentDynamicTempletPage = txtContentDynamicTempletPage.Text.Trim()
            node.ContentHtmlTempletPage = txtContentHtmlTempletPage.Text.Trim()
            node.ContentHtmlPagePathRule = txtContentHtmlPagePathRule.Text.Trim()
            ' Val gives 0 for an empty or non-numeric value, so an unselected list stores 0 rather
            ' than failing.
            node.PurviewType = CInt(Val(rdpurView.SelectedValue))
            ' Stored as the checked role ids joined with commas, the same form ShowRoles reads.
            node.UserGroups = ReadRoles(dropUserGroup)
            node.VoteGroupId = CInt(Val(DropDownListVoteGroup.SelectedValue))
            node.FieldClassId = CInt(Val(dplFieldClass.SelectedValue))
            node.AwardScore = CInt(Val(txtAwardScord.Text))
            node.SpendScore = CInt(Val(txtSpendScore.Text))
            node.ScoreType = CInt(Val(dropScordType.SelectedValue))
            ' If RadioButton5 is checked, FindIndex returns 4 and the mode is 5; if none is
            ' checked, FindIndex returns -1 and the mode becomes 0.
            node.ChargeMode = Array.FindIndex(ChargeChoices(), Function(choice) choice.Checked) + 1
            node.ChargeHours = CInt(Val(txtHours.Text))
            node.ChargeTimes = CInt(Val(txtTimes.Text))
            node.MinScore = CInt(Val(txtMinScore.Text))
            ' Val reads only the leading number, so "12.5" gives 12.5 and "12abc" gives 12.
            node.Percentage = CDec(Val(txtPercentage.Text))
        End Sub

    End Class

    Public Class generalcolumnadd
        Inherits generalcolumnform

        Protected WithEvents ValidatorContainer3 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer4 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents dplModel As DropDownList
        Protected WithEvents dplModelTip As HtmlGenericControl
        Protected WithEvents txtColumnCode As TextBox
        Protected WithEvents txtColumnCodeTip As HtmlGenericControl

        ''' <summary>
        ''' The model list is filled first because ShowNode does not touch it; ShowNode then fills
        ''' the other lists.
        ''' </summary>
        Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then
                For Each model As DataRow In New Tordevik.DAL.NodeBll().GetModels().Rows
                    dplModel.Items.Add(New ListItem(model("ModelName").ToString(), model("ModelId").ToString()))
                Next
                ' Only ParentId comes from the query; a missing parentId gives 0, and ShowNode
                ' shows the top-level text when no parent column is found.
                ShowNode(New Tordevik.Entity.Node With {.ParentId = CInt(Val(Request.QueryString("parentId")))})
            End If
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Code and model are set only when a column is added; the edit page shows them as
            ' labels and keeps the stored values.
            If Page.IsValid Then SaveNode(New Tordevik.Entity.Node With {.ColumnCode = txtColumnCode.Text.Trim(), .ModelId = CInt(dplModel.SelectedValue)})
        End Sub

    End Class

    Public Class generalcolumnedit
        Inherits generalcolumnform

        Protected WithEvents IsCreate As HtmlInputHidden
        Protected WithEvents hidModelId As HtmlInputHidden
        Protected WithEvents lblModel As Label
        Protected WithEvents setUserGroup As HtmlTableRow
        Protected WithEvents showColumnName As HtmlGenericControl
        Protected WithEvents txtColumnCode As Label

        Private Sub Form_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then
                ' ShowQueried fills the form and the code label, or redirects to the message page
                ' when the column does not exist.
                Dim node As Tordevik.Entity.Node = ShowQueried(txtColumnCode)
                If node Is Nothing Then Return
                showColumnName.InnerText = node.ColumnName
                hidModelId.Value = node.ModelId.ToString()
                ' DataTable.Select filters on the numeric id, e.g. "ModelId = 5"; if no model row
                ' matches, the label stays empty.
                Dim model As DataRow = New Tordevik.DAL.NodeBll().GetModels().Select("ModelId = " & node.ModelId).FirstOrDefault()
                lblModel.Text = If(model Is Nothing, "", model("ModelName").ToString())
            End If
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' The stored column is reloaded so its id, code and model are kept; ReadNode then
            ' overwrites only the fields the form holds, and SaveNode stores it as an existing
            ' column.
            If Page.IsValid Then SaveNode(New Tordevik.DAL.NodeBll().GetNode(CInt(Val(Request.QueryString("columnId")))))
        End Sub

    End Class

End Namespace
