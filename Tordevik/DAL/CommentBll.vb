Namespace Tordevik.DAL

    ''' <summary>The comments (tordevik_Comments) on the news articles.</summary>
    Public Class CommentBll

        ''' <summary>The number of comments, or of those on the article when <paramref name="newsId"/> is not 0.</summary>
        Public Function Count(ByVal newsId As Integer) As Integer
            Return CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_Comments WHERE @NewsId = 0 OR NewsId = @NewsId").AddInputParameter("NewsId", newsId).ToScalar())
        End Function

    End Class

End Namespace
