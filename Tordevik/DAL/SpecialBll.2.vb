Namespace Tordevik.DAL

    Partial Public Class SpecialBll

        Private Shared ReadOnly Saved As String() = {"SiteId", "SpecialName", "SpecialCode", "IsLink", "UrlAddress", "IsEnable", "ShowOrder", "Introduction", "NaviPicture", "NaviPosition",
            "MetaKeywords", "MetaDescription", "AllowComment", "CommentRequireAudit", "AllowContent", "IsDynamicView", "ListDynamicTempletPage", "ListHtmlTempletPage", "SpecialHtmlPageName", "PurviewType"}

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

    End Class

End Namespace
