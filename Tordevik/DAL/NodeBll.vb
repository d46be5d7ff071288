Namespace Tordevik.DAL

    ''' <summary>The columns (tordevik_Columns) of the sites.</summary>
    Partial Public Class NodeBll

        ''' <summary>The number of columns of the sites.</summary>
        Public Function Count(ByVal siteIds As IEnumerable(Of Integer)) As Integer
            Return siteIds.Sum(Function(siteId) CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_Columns WHERE SiteId = @SiteId").AddInputParameter("SiteId", siteId).ToScalar()))
        End Function

    End Class

End Namespace
