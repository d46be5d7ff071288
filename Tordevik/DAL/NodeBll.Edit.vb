Namespace Tordevik.DAL

    Partial Public Class NodeBll

        Private Shared ReadOnly Saved As String() = {"SiteId", "ParentId", "ColumnName", "ColumnType", "ColumnCode", "ColumnAlias", "ModelId", "IsEnable", "ShowInNavigator", "ShowOrder",
            "Introduction", "NaviPicture", "NaviPosition", "ContentPosition", "MetaKeywords", "MetaDescription", "AllowContribute", "AllowComment", "AllowContent",
            "IsListDynamicView", "ListDynamicTempletPage", "ListHtmlTempletPage", "ColumnHtmlPageName", "IsContentDynamicView", "ContentDynamicTempletPage",
            "ContentHtmlTempletPage", "ContentHtmlPagePathRule", "PurviewType", "UserGroups", "VoteGroupId", "FieldClassId", "AwardScore", "SpendScore", "ScoreType", "ChargeMode", "ChargeHours",
            "ChargeTimes", "MinScore", "Percentage", "UrlAddress", "ReleaseColumnPage", "RelationColumns", "ReleaseSpecialPage", "RelationSpecials"}

        ''' <summary>The columns as a tree: each followed by its children, by ShowOrder, with its Depth.</summary>
        Public Function List() As List(Of Entity.Node)
            Dim all As List(Of Entity.Node) = ToList(Of Entity.Node)(New Data.Database().CustomSql("SELECT * FROM tordevik_Columns ORDER BY ShowOrder, ColumnId").ToDataTable())
            Dim tree As New List(Of Entity.Node)
            Dim addChildren As Action(Of Integer, Integer) = Sub(parentId, depth)
                                                                 For Each node In all.Where(Function(n) n.ParentId = parentId)
                                                                     node.Depth = depth
                                                                     tree.Add(node)
                                                                     addChildren(node.ColumnId, depth + 1)
                                                                 Next
                                                             End Sub
            addChildren(0, 0)
            Return tree
        End Function

        ''' <summary>The column, or Nothing when there is none of that id.</summary>
        Public Function GetNode(ByVal columnId As Integer) As Entity.Node
            Return ToList(Of Entity.Node)(New Data.Database().CustomSql("SELECT * FROM tordevik_Columns WHERE ColumnId = @ColumnId").AddInputParameter("ColumnId", columnId).ToDataTable()).FirstOrDefault()
        End Function

        ''' <summary>Stores the column (a new one, in the first site, when its ColumnId is 0) and returns its id.</summary>
        Public Function Save(ByVal node As Entity.Node) As Integer
            If node.ColumnId = 0 Then
                node.SiteId = CInt(New Data.Database().CustomSql("SELECT MIN(SiteId) FROM tordevik_Sites").ToScalar())
                node.ColumnId = CInt(Rows.Save(node, "tordevik_Columns", "ColumnId", Saved).ToScalar())
            Else
                Rows.Save(node, "tordevik_Columns", "ColumnId", Saved).ExecuteNonQuery()
            End If
            Return node.ColumnId
        End Function

        ''' <summary>Deletes the columns (ids separated by commas) with the columns under them.</summary>
        Public Sub Delete(ByVal ids As String)
            For Each id In ParseIds(ids)
                For Each child In New Data.Database().CustomSql("SELECT ColumnId FROM tordevik_Columns WHERE ParentId = @ColumnId").AddInputParameter("ColumnId", id).ToDataTable().Rows.Cast(Of DataRow)()
                    Delete(child("ColumnId").ToString())
                Next
                Call New Data.Database().CustomSql("DELETE FROM tordevik_Columns WHERE ColumnId = @ColumnId").AddInputParameter("ColumnId", id).ExecuteNonQuery()
            Next
        End Sub

        ''' <summary>Turns the columns (ids separated by commas) on or off.</summary>
        Public Sub SetEnable(ByVal ids As String, ByVal isEnable As Boolean)
            For Each id In ParseIds(ids)
                Call New Data.Database().CustomSql("UPDATE tordevik_Columns SET IsEnable = @IsEnable WHERE ColumnId = @ColumnId").AddInputParameter("IsEnable", isEnable).AddInputParameter("ColumnId", id).ExecuteNonQuery()
            Next
        End Sub

        ''' <summary>Moves the column (with the columns under it) under another (0: to the top).</summary>
        Public Sub Move(ByVal columnId As Integer, ByVal parentId As Integer)
            Call New Data.Database().CustomSql("UPDATE tordevik_Columns SET ParentId = @ParentId WHERE ColumnId = @ColumnId").AddInputParameter("ParentId", parentId).AddInputParameter("ColumnId", columnId).ExecuteNonQuery()
        End Sub

        ''' <summary>Merges a column into another: its content and the columns under it go to the other, and it is deleted.</summary>
        Public Sub Merge(ByVal fromId As Integer, ByVal toId As Integer)
            Call New Data.Database().CustomSql("UPDATE tordevik_News SET ColumnId = @ToId WHERE ColumnId = @FromId; UPDATE tordevik_Columns SET ParentId = @ToId WHERE ParentId = @FromId; DELETE FROM tordevik_Columns WHERE ColumnId = @FromId") _
                .AddInputParameter("ToId", toId).AddInputParameter("FromId", fromId).ExecuteNonQuery()
        End Sub

        ''' <summary>The column's name indented by its depth, linked to its release settings.</summary>
        Public Function BindUserToNodeName(ByVal node As Entity.Node) As String
            Return New String("　"c, node.Depth * 2) & "<a href=""settings.aspx?columnId=" & node.ColumnId & """>" & HttpUtility.HtmlEncode(node.ColumnName) & "</a>"
        End Function

        ''' <summary>The column models (ModelId, ModelName and the templates a new column of the model starts with).</summary>
        Public Function GetModels() As DataTable
            Return New Data.Database().CustomSql("SELECT * FROM tordevik_Models ORDER BY ModelId").ToDataTable()
        End Function

        ''' <summary>The content (Id, Title, Creator, CreateDate) of the columns of a model, or of one of them (<paramref name="columnId"/> not 0),
        ''' with <paramref name="key"/> in its title (<paramref name="byCreator"/> False) or its creator's name.</summary>
        Public Function GetContents(ByVal modelId As Integer, ByVal columnId As Integer, ByVal key As String, ByVal byCreator As Boolean) As DataTable
            Return New Data.Database().CustomSql("SELECT n.NewsId AS Id, n.Title, n.CreateUser AS Creator, n.CreateDate FROM tordevik_News n INNER JOIN tordevik_Columns c ON c.ColumnId = n.ColumnId " &
                "WHERE c.ModelId = @ModelId AND (@ColumnId = 0 OR n.ColumnId = @ColumnId) AND ((@ByCreator = 0 AND n.Title LIKE @Key) OR (@ByCreator = 1 AND n.CreateUser LIKE @Key)) ORDER BY n.NewsId DESC") _
                .AddInputParameter("ModelId", modelId).AddInputParameter("ColumnId", columnId).AddInputParameter("ByCreator", If(byCreator, 1, 0)).AddInputParameter("Key", "%" & key & "%").ToDataTable()
        End Function

        Private Shared Function ParseIds(ByVal ids As String) As IEnumerable(Of Integer)
            Return If(ids, "").Split(","c).Where(Function(s) IsNumeric(s)).Select(Function(s) CInt(s))
        End Function

    End Class

End Namespace
