Namespace Manage.Column

    ''' <summary>What the add and edit pages of every kind of column share: the controls of the column's name, place and order, their move to and from the column, and its saving.</summary>
    Public MustInherit Class columnform
        Inherits Base

        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorContainer7 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents hidParentId As HtmlInputHidden
        Protected WithEvents lblParent As Literal
        Protected WithEvents rblIsEnable As RadioButtonList
        Protected WithEvents rblShowInNavigator As RadioButtonList
        Protected WithEvents summary1 As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents txtColumnAlias As TextBox
        Protected WithEvents txtColumnCName As TextBox
        Protected WithEvents txtColumnCNameTip As HtmlGenericControl
        Protected WithEvents txtIntroduction As TextBox
        Protected WithEvents txtNaviPicture As TextBox
        Protected WithEvents txtShowOrder As TextBox
        Protected WithEvents txtShowOrderTip As HtmlGenericControl

        ''' <summary>Shows the column's values in the form.</summary>
        Protected Overridable Sub ShowNode(ByVal node As Tordevik.Entity.Node)
            hidParentId.Value = node.ParentId.ToString()
            Dim parent As Tordevik.Entity.Node = New Tordevik.DAL.NodeBll().GetNode(node.ParentId)
            lblParent.Text = If(parent Is Nothing, "无（作为一级栏目）", HttpUtility.HtmlEncode(parent.ColumnName))
            txtColumnCName.Text = node.ColumnName
            txtColumnAlias.Text = node.ColumnAlias
            txtNaviPicture.Text = node.NaviPicture
            txtIntroduction.Text = node.Introduction
            txtShowOrder.Text = node.ShowOrder.ToString()
            rblIsEnable.SelectedValue = If(node.IsEnable, "1", "0")
            rblShowInNavigator.SelectedValue = If(node.ShowInNavigator, "1", "0")
        End Sub

        ''' <summary>Sets the column's values from the form.</summary>
        Protected Overridable Sub ReadNode(ByVal node As Tordevik.Entity.Node)
            node.ParentId = CInt(Val(hidParentId.Value))
            node.ColumnName = txtColumnCName.Text.Trim()
            node.ColumnAlias = txtColumnAlias.Text.Trim()
            node.NaviPicture = txtNaviPicture.Text.Trim()
            node.Introduction = txtIntroduction.Text.Trim()
            node.ShowOrder = CInt(Val(txtShowOrder.Text))
            node.IsEnable = rblIsEnable.SelectedValue <> "0"
            node.ShowInNavigator = rblShowInNavigator.SelectedValue <> "0"
        End Sub

        ''' <summary>Shows the column of the query's columnId, its code in <paramref name="code"/>, or tells that there is none; returns it.</summary>
        Protected Function ShowQueried(ByVal code As Label) As Tordevik.Entity.Node
            Dim node As Tordevik.Entity.Node = New Tordevik.DAL.NodeBll().GetNode(CInt(Val(Request.QueryString("columnId"))))
            If node Is Nothing Then
                ShowMessage("编辑栏目", "栏目不存在。", "columnlist.aspx")
            Else
                ShowNode(node)
                code.Text = node.ColumnCode
            End If
            Return node
        End Function

        ''' <summary>Stores the column with the form's values and tells so.</summary>
        Protected Sub SaveNode(ByVal node As Tordevik.Entity.Node)
            Dim isNew As Boolean = node.ColumnId = 0
            ReadNode(node)
            Call New Tordevik.DAL.NodeBll().Save(node)
            ShowMessage("栏目管理", "栏目 " & node.ColumnName & If(isNew, " 已添加。", " 已保存。"), "columnlist.aspx")
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("columnlist.aspx")
        End Sub

    End Class

End Namespace
