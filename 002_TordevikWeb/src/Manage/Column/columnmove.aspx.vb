' columnmerge and columnmove both derive from columnpair. It fills the source and target lists
' with the same indented tree and uses IsSelfOrBelow to walk up the parent chain, so a column
' never goes into itself or its own subtree. The merge page also refuses link and single-page
' columns and columns of different models before calling Merge. The move page offers "0" as a
' target for the top level and calls Move. Each outcome, refused or done, is shown through the
' message page.
Namespace Manage.Column

    ''' <summary>What the merge and move pages share: the columns offered in both lists, and the way back.</summary>
    Public MustInherit Class columnpair
        Inherits Base

        Protected WithEvents btnBack As Tordevik.Control.Button
        Protected WithEvents btnOk As Tordevik.Control.Button
        Protected WithEvents dplColumnPurpose As DropDownList
        Protected WithEvents dplColumnSource As DropDownList
        Protected WithEvents dplColumnSourceTip As HtmlGenericControl
        Protected WithEvents summary1 As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents ValidatorContainer1 As Tordevik.Control.Validator.ValidatorContainer

        ''' <summary>
        ''' One NodeBll per page instance, shared by the list filling, the ancestry walk and the
        ''' handlers.
        ''' </summary>
        Protected ReadOnly Bll As New Tordevik.DAL.NodeBll()

        ''' <summary>Fills both lists with the columns, as a tree, after the first items given.</summary>
        Protected Sub FillLists(ByVal firstSource As ListItem, ByVal firstTarget As ListItem)
            ' The first items are the pages' placeholders: an empty value on both merge lists, and
            ' "0" for the top level on the move target.
            dplColumnSource.Items.Add(firstSource)
            dplColumnPurpose.Items.Add(firstTarget)
            For Each node As Tordevik.Entity.Node In Bll.List()
                Dim text As String = New String("　"c, node.Depth * 2) & node.ColumnName
                dplColumnSource.Items.Add(New ListItem(text, node.ColumnId.ToString()))
                dplColumnPurpose.Items.Add(New ListItem(text, node.ColumnId.ToString()))
            Next
        End Sub

        Protected Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
            Response.Redirect("columnlist.aspx")
        End Sub

        ''' <summary>Whether column <paramref name="otherId"/> is column <paramref name="columnId"/> or a column below it.</summary>
        Protected Function IsSelfOrBelow(ByVal otherId As Integer, ByVal columnId As Integer) As Boolean
            ' Walks from otherId up through each ParentId until GetNode returns Nothing. For
            ' columns 1 > 4 > 9, IsSelfOrBelow(9, 1) visits 9, 4 and 1 and returns True, while
            ' IsSelfOrBelow(1, 4) visits 1, then its parent, and returns False.
            Dim ancestor As Tordevik.Entity.Node = Bll.GetNode(otherId)
            While ancestor IsNot Nothing
                If ancestor.ColumnId = columnId Then Return True
                ancestor = Bll.GetNode(ancestor.ParentId)
            End While
            Return False
        End Function

    End Class

    ''' <summary>Merges a content column into another of the same model, not one below it.</summary>
    Public Class columnmerge
        Inherits columnpair

        Protected WithEvents ValidatorContainer2 As Tordevik.Control.Validator.ValidatorContainer
        Protected WithEvents ValidatorSummary1 As Tordevik.Control.Validator.ValidatorSummary
        Protected WithEvents dplColumnPurposeTip As HtmlGenericControl

        Private Sub Merge_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then FillLists(New ListItem("请选择栏目", ""), New ListItem("请选择栏目", ""))
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' The validators are checked before the selected values are converted with CInt.
            If Not Page.IsValid Then Return
            Dim source As Tordevik.Entity.Node = Bll.GetNode(CInt(dplColumnSource.SelectedValue))
            Dim target As Tordevik.Entity.Node = Bll.GetNode(CInt(dplColumnPurpose.SelectedValue))
            Dim refusal As String = Nothing
            ' The checks run in this order, so the first one that fails supplies the message.
            ' ColumnType 0 is the type that columnlist opens with generalcolumnedit.aspx.
            If source.ColumnType <> 0 OrElse target.ColumnType <> 0 Then
                refusal = "链接栏目和单页栏目不能执行合并。"
            ElseIf source.ColumnId = target.ColumnId Then
                refusal = "源栏目和目的栏目不能是同一个栏目。"
            ElseIf IsSelfOrBelow(target.ColumnId, source.ColumnId) Then
                refusal = "目的栏目不能是源栏目的下级栏目。"
            ElseIf source.ModelId <> target.ModelId Then
                refusal = "合并的源栏目和目的栏目的内容模型应一致。"
            End If
            If refusal IsNot Nothing Then
                ShowMessage("合并栏目", refusal, "columnmerge.aspx")
                Return
            End If
            ' Reached only when every check has passed, with source and target distinct and of one
            ' model.
            Bll.Merge(source.ColumnId, target.ColumnId)
            ShowMessage("合并栏目", "栏目 " & source.ColumnName & " 已合并到 " & target.ColumnName & "。", "columnlist.aspx")
        End Sub

    End Class

    ''' <summary>Moves a column (with the columns under it) under another, or to the top.</summary>
    Public Class columnmove
        Inherits columnpair

        Private Sub Move_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If Not IsPostBack Then FillLists(New ListItem("请选择栏目", ""), New ListItem("作为一级栏目", "0"))
        End Sub

        Protected Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs)
            If Not Page.IsValid Then Return
            ' The source list's placeholder has an empty value; this line needs a column id to be
            ' selected.
            Dim columnId As Integer = CInt(dplColumnSource.SelectedValue)
            Dim parentId As Integer = CInt(dplColumnPurpose.SelectedValue)
            ' A column cannot go under itself or under a column below it.
            If IsSelfOrBelow(parentId, columnId) Then
                ShowMessage("移动栏目", "栏目不能移动到它自己或它的下级栏目之下。", "columnmove.aspx")
                Return
            End If
            ' Move receives the column's id and the new parent's id, where 0 means the top level.
            Bll.Move(columnId, parentId)
            ShowMessage("移动栏目", "栏目已移动。", "columnlist.aspx")
        End Sub

    End Class

End Namespace
