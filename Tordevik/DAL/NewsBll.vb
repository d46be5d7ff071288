Namespace Tordevik.DAL

    ''' <summary>The news articles (tordevik_News) of the columns.</summary>
    Public Class NewsBll

        ''' <summary>The number of news articles, or of those of the column when <paramref name="columnId"/> is not 0.</summary>
        Public Function Count(ByVal columnId As Integer) As Integer
            Return CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_News WHERE @ColumnId = 0 OR ColumnId = @ColumnId").AddInputParameter("ColumnId", columnId).ToScalar())
        End Function

    End Class

End Namespace
