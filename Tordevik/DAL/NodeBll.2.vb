Namespace Tordevik.DAL

    Partial Public Class NodeBll

        Private Shared ReadOnly Saved As String() = {"SiteId", "ParentId", "ColumnName", "ColumnType", "ColumnCode", "ColumnAlias", "ModelId", "IsEnable", "ShowInNavigator", "ShowOrder",
            "Introduction", "NaviPicture", "NaviPosition", "ContentPosition", "MetaKeywords", "MetaDescription", "AllowContribute", "AllowComment", "AllowContent",
            "IsListDynamicView", "ListDynamicTempletPage", "ListHtmlTempletPage", "ColumnHtmlPageName", "IsContentDynamicView", "ContentDynamicTempletPage",
            "ContentHtmlTempletPage", "ContentHtmlPagePathRule", "PurviewType", "UrlAddress", "ReleaseColumnPage", "RelationColumns", "ReleaseSpecialPage", "RelationSpecials"}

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

        ''' <summary>The column's name indented by its depth, linked to its release settings.</summary>
        Public Function BindUserToNodeName(ByVal node As Entity.Node) As String
            Return New String("　"c, node.Depth * 2) & "<a href=""settings.aspx?columnId=" & node.ColumnId & """>" & HttpUtility.HtmlEncode(node.ColumnName) & "</a>"
        End Function

        ''' <summary>The column models (ModelId, ModelName and the templates a new column of the model starts with).</summary>
        Public Function GetModels() As DataTable
            Return New Data.Database().CustomSql("SELECT * FROM tordevik_Models ORDER BY ModelId").ToDataTable()
        End Function

        Private Shared Function ParseIds(ByVal ids As String) As IEnumerable(Of Integer)
            Return If(ids, "").Split(","c).Where(Function(s) IsNumeric(s)).Select(Function(s) CInt(s))
        End Function

    End Class

End Namespace
