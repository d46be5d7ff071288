Namespace Tordevik.DAL

    ''' <summary>The comments (tordevik_Comments) on the news articles, and their replies (ParentId the comment's id).</summary>
    Public Class CommentBll

        ''' <summary>The columns searched, by the search type's value.</summary>
        Private Shared ReadOnly SearchFields() As String = {"Content", "UserName"}

        ''' <summary>The number of comments, or of those on the article when <paramref name="newsId"/> is not 0.</summary>
        Public Function Count(ByVal newsId As Integer) As Integer
            Return CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_Comments WHERE @NewsId = 0 OR NewsId = @NewsId").AddInputParameter("NewsId", newsId).ToScalar())
        End Function

        ''' <summary>The replies to <paramref name="parentId"/> (the comments when 0), newest first, with their number of
        ''' Replies: those whose field of <paramref name="searchType"/> holds <paramref name="key"/>, in
        ''' <paramref name="state"/> (any when -1), and only the wonderful ones when <paramref name="wonderfulOnly"/>.</summary>
        Public Function GetList(ByVal parentId As Integer, ByVal searchType As Integer, ByVal key As String, ByVal state As Integer, ByVal wonderfulOnly As Boolean) As DataTable
            Return New Data.Database().CustomSql("SELECT c.*, (SELECT COUNT(*) FROM tordevik_Comments r WHERE r.ParentId = c.CommentId) AS Replies FROM tordevik_Comments c " &
                "WHERE c.ParentId = @ParentId AND c." & SearchFields(searchType) & " LIKE @Key AND (@State = -1 OR c.State = @State) AND (@WonderfulOnly = 0 OR c.IsWonderful = 1) ORDER BY c.CommentId DESC") _
                .AddInputParameter("ParentId", parentId).AddInputParameter("Key", "%" & key & "%").AddInputParameter("State", state) _
                .AddInputParameter("WonderfulOnly", If(wonderfulOnly, 1, 0)).ToDataTable()
        End Function

        ''' <summary>Sets the comment's audit state: 0 waiting, 1 passed, 2 refused.</summary>
        Public Sub SetState(ByVal commentId As Integer, ByVal state As Integer)
            Call New Data.Database().CustomSql("UPDATE tordevik_Comments SET State = @State WHERE CommentId = @CommentId").AddInputParameter("State", state).AddInputParameter("CommentId", commentId).ExecuteNonQuery()
        End Sub

        Public Sub SetWonderful(ByVal commentId As Integer, ByVal wonderful As Boolean)
            Call New Data.Database().CustomSql("UPDATE tordevik_Comments SET IsWonderful = @IsWonderful WHERE CommentId = @CommentId").AddInputParameter("IsWonderful", wonderful).AddInputParameter("CommentId", commentId).ExecuteNonQuery()
        End Sub

        ''' <summary>Deletes the comment and its replies.</summary>
        Public Sub Delete(ByVal commentId As Integer)
            Call New Data.Database().CustomSql("DELETE FROM tordevik_Comments WHERE CommentId = @CommentId OR ParentId = @CommentId").AddInputParameter("CommentId", commentId).ExecuteNonQuery()
        End Sub

    End Class

End Namespace
