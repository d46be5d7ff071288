Namespace Tordevik.DAL

    Partial Public Class SpecialBll

        Private Shared ReadOnly Saved As String() = {"SiteId", "SpecialName", "SpecialCode", "IsLink", "UrlAddress", "IsEnable", "ShowOrder", "Introduction", "NaviPicture", "NaviPosition",
            "MetaKeywords", "MetaDescription", "AllowComment", "CommentRequireAudit", "AllowContent", "IsDynamicView", "ListDynamicTempletPage", "ListHtmlTempletPage", "SpecialHtmlPageName", "PurviewType", "UserGroups", "VoteGroupId"}

        ''' <summary>The special topics by ShowOrder.</summary>
        Public Function List() As List(Of Entity.Special)
            Return ToList(Of Entity.Special)(New Data.Database().CustomSql("SELECT * FROM tordevik_Specials ORDER BY ShowOrder, SpecialId").ToDataTable())
        End Function

        ''' <summary>The special topic, or Nothing when there is none of that id.</summary>
        Public Function GetSpecial(ByVal specialId As Integer) As Entity.Special
            Return ToList(Of Entity.Special)(New Data.Database().CustomSql("SELECT * FROM tordevik_Specials WHERE SpecialId = @SpecialId").AddInputParameter("SpecialId", specialId).ToDataTable()).FirstOrDefault()
        End Function

        ''' <summary>Stores the special topic (a new one, in the first site, when its SpecialId is 0).</summary>
        Public Sub Save(ByVal special As Entity.Special)
            If special.SpecialId = 0 Then
                special.SiteId = CInt(New Data.Database().CustomSql("SELECT MIN(SiteId) FROM tordevik_Sites").ToScalar())
                special.SpecialId = CInt(Rows.Save(special, "tordevik_Specials", "SpecialId", Saved).ToScalar())
            Else
                Rows.Save(special, "tordevik_Specials", "SpecialId", Saved).ExecuteNonQuery()
            End If
        End Sub

        ''' <summary>The content of the special topic (ID of the pairing, NewsId, Title, ShowOrder, State), with <paramref name="key"/> in its title when not empty.</summary>
        Public Function GetContents(ByVal specialId As Integer, ByVal key As String) As DataTable
            Return New Data.Database().CustomSql("SELECT c.ID, n.NewsId, n.Title, n.ShowOrder, n.State FROM tordevik_SpecialContents c INNER JOIN tordevik_News n ON n.NewsId = c.NewsId " &
                "WHERE c.SpecialId = @SpecialId AND n.Title LIKE @Key ORDER BY n.ShowOrder DESC, c.ID DESC") _
                .AddInputParameter("SpecialId", specialId).AddInputParameter("Key", "%" & key & "%").ToDataTable()
        End Function

        ''' <summary>Takes content out of its special topic (the ID of the pairing).</summary>
        Public Sub DeleteContent(ByVal id As Integer)
            Call New Data.Database().CustomSql("DELETE FROM tordevik_SpecialContents WHERE ID = @ID").AddInputParameter("ID", id).ExecuteNonQuery()
        End Sub

        ''' <summary>The special topics that hold the article, their ids joined by commas.</summary>
        Public Function GetNewsSpecials(ByVal newsId As Integer) As String
            Return String.Join(",", New Data.Database().CustomSql("SELECT SpecialId FROM tordevik_SpecialContents WHERE NewsId = @NewsId ORDER BY SpecialId").AddInputParameter("NewsId", newsId) _
                .ToDataTable().Rows.Cast(Of DataRow)().Select(Function(row) row("SpecialId").ToString()))
        End Function

        ''' <summary>Puts the article in the special topics <paramref name="specialIds"/> (ids joined by commas; those of no topic are left out) and in no others.</summary>
        Public Sub SetNewsSpecials(ByVal newsId As Integer, ByVal specialIds As String)
            Dim db As New Data.Database()
            db.CustomSql("DELETE FROM tordevik_SpecialContents WHERE NewsId = @NewsId").AddInputParameter("NewsId", newsId).ExecuteNonQuery()
            For Each specialId As Integer In specialIds.Split(","c).Select(Function(id) CInt(Val(id))).Distinct()
                db.CustomSql("INSERT INTO tordevik_SpecialContents (SpecialId, NewsId) SELECT SpecialId, @NewsId FROM tordevik_Specials WHERE SpecialId = @SpecialId") _
                    .AddInputParameter("NewsId", newsId).AddInputParameter("SpecialId", specialId).ExecuteNonQuery()
            Next
        End Sub

        ''' <summary>Takes all content out of the special topic.</summary>
        Public Sub DeleteContents(ByVal specialId As Integer)
            Call New Data.Database().CustomSql("DELETE FROM tordevik_SpecialContents WHERE SpecialId = @SpecialId").AddInputParameter("SpecialId", specialId).ExecuteNonQuery()
        End Sub

    End Class

End Namespace
