Namespace Tordevik.DAL

    ''' <summary>The rows of one of the news and comment modules' lists (authors, sources, tags, properties, comment vote
    ''' groups and items): a table keyed by an identity column.</summary>
    Public Class NewsItemBll

        Private ReadOnly table As String
        Private ReadOnly key As String

        Public Shared ReadOnly Property Authors As New NewsItemBll("tordevik_NewsAuthors", "AuthorId")
        Public Shared ReadOnly Property Sources As New NewsItemBll("tordevik_NewsSources", "SourceId")
        Public Shared ReadOnly Property Tags As New NewsItemBll("tordevik_NewsTags", "TagId")
        Public Shared ReadOnly Property Properties As New NewsItemBll("tordevik_NewsProperties", "PropertyId")
        Public Shared ReadOnly Property VoteGroups As New NewsItemBll("tordevik_CommentVoteGroups", "GroupId")
        Public Shared ReadOnly Property VoteItems As New NewsItemBll("tordevik_CommentVoteItems", "ItemId")

        Private Sub New(ByVal table As String, ByVal key As String)
            Me.table = table
            Me.key = key
        End Sub

        ''' <summary>The rows, in the order of <paramref name="orderBy"/> (newest first when Nothing), those whose
        ''' column <paramref name="searchField"/> holds <paramref name="text"/> when both are given.</summary>
        Public Function GetList(Optional ByVal orderBy As String = Nothing, Optional ByVal searchField As String = Nothing, Optional ByVal text As String = "") As DataTable
            Return New Data.Database().CustomSql("SELECT * FROM " & table & If(searchField Is Nothing, "", " WHERE " & searchField & " LIKE @Text") & " ORDER BY " & If(orderBy, key & " DESC")) _
                .AddInputParameter("Text", "%" & text & "%").ToDataTable()
        End Function

        ''' <summary>The rows whose <paramref name="column"/> is <paramref name="value"/>, by id.</summary>
        Public Function GetListOf(ByVal column As String, ByVal value As Object) As DataTable
            Return New Data.Database().CustomSql("SELECT * FROM " & table & " WHERE " & column & " = @Value ORDER BY " & key).AddInputParameter("Value", value).ToDataTable()
        End Function

        ''' <summary>The row, or Nothing.</summary>
        Public Function GetItem(ByVal id As Integer) As DataRow
            Return FirstRow(New Data.Database().CustomSql("SELECT * FROM " & table & " WHERE " & key & " = @Id").AddInputParameter("Id", id))
        End Function

        ''' <summary>Whether a row other than <paramref name="exceptId"/> has <paramref name="value"/> in <paramref name="column"/>.</summary>
        Public Function Exists(ByVal column As String, ByVal value As String, ByVal exceptId As Integer) As Boolean
            Return CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM " & table & " WHERE " & column & " = @Value AND " & key & " <> @Id") _
                .AddInputParameter("Value", value).AddInputParameter("Id", exceptId).ToScalar()) > 0
        End Function

        ''' <summary>Adds a row of the values (by column) when <paramref name="id"/> is 0, else saves them in row <paramref name="id"/>.</summary>
        Public Sub Save(ByVal id As Integer, ByVal values As Dictionary(Of String, Object))
            Rows.Save(table, key & " = @Id", id = 0, values).AddInputParameter("Id", id).ExecuteNonQuery()
        End Sub

        Public Sub Delete(ByVal id As Integer)
            Call New Data.Database().CustomSql("DELETE FROM " & table & " WHERE " & key & " = @Id").AddInputParameter("Id", id).ExecuteNonQuery()
        End Sub

    End Class

End Namespace
