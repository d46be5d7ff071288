Namespace Tordevik.DAL

    ''' <summary>The special topics (tordevik_Specials) of the sites.</summary>
    Partial Public Class SpecialBll

        ''' <summary>The number of special topics of the sites.</summary>
        Public Function Count(ByVal siteIds As IEnumerable(Of Integer)) As Integer
            Return siteIds.Sum(Function(siteId) CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_Specials WHERE SiteId = @SiteId").AddInputParameter("SiteId", siteId).ToScalar()))
        End Function

    End Class

End Namespace
