Namespace Tordevik.DAL

    ''' <summary>The rows of one of the e-book tables (categories, books, chapters, articles, properties), keyed by an identity column.</summary>
    Public Class EbookBll

        Private ReadOnly table As String
        Private ReadOnly key As String
        Private ReadOnly order As String

        Public Shared ReadOnly Property Categories As New EbookBll("tordevik_EbookCategories", "CategoryId", "ShowOrder, CategoryId")
        Public Shared ReadOnly Property Books As New EbookBll("tordevik_Ebooks", "BookId", "BookId DESC")
        Public Shared ReadOnly Property Chapters As New EbookBll("tordevik_EbookChapters", "ChapterId", "ChapterNumber, ChapterId")
        Public Shared ReadOnly Property Articles As New EbookBll("tordevik_EbookArticles", "ArticleId", "ArticleId")
        Public Shared ReadOnly Property Properties As New EbookBll("tordevik_EbookProperties", "PropertyId", "PropertyId")
        Public Shared ReadOnly Property Settings As New EbookBll("tordevik_EbookSettings", "SettingId", "SettingId")

        Private Sub New(ByVal table As String, ByVal key As String, ByVal order As String)
            Me.table = table
            Me.key = key
            Me.order = order
        End Sub

        ''' <summary>The rows whose column <paramref name="column"/> is <paramref name="value"/> (all of them when column is Nothing),
        ''' and of those the ones whose column <paramref name="searchField"/> holds <paramref name="text"/> when it is given.</summary>
        Public Function GetList(Optional ByVal column As String = Nothing, Optional ByVal value As Object = Nothing,
                                Optional ByVal searchField As String = Nothing, Optional ByVal text As String = "") As DataTable
            Dim where As New List(Of String)
            If column IsNot Nothing Then where.Add(column & " = @Value")
            If searchField IsNot Nothing Then where.Add(searchField & " LIKE @Text")
            Return New Data.Database().CustomSql("SELECT * FROM " & table & If(where.Count = 0, "", " WHERE " & String.Join(" AND ", where)) & " ORDER BY " & order) _
                .AddInputParameter("Value", value).AddInputParameter("Text", "%" & text & "%").ToDataTable()
        End Function

        ''' <summary>The row, or Nothing.</summary>
        Public Function GetItem(ByVal id As Integer) As DataRow
            Return FirstRow(New Data.Database().CustomSql("SELECT * FROM " & table & " WHERE " & key & " = @Id").AddInputParameter("Id", id))
        End Function

        ''' <summary>Adds a row of the values (by column) when <paramref name="id"/> is 0, else saves them in row <paramref name="id"/>.</summary>
        Public Sub Save(ByVal id As Integer, ByVal values As Dictionary(Of String, Object))
            Rows.Save(table, key & " = @Id", id = 0, values).AddInputParameter("Id", id).ExecuteNonQuery()
        End Sub

        Public Sub Delete(ByVal id As Integer)
            Delete(key, id)
        End Sub

        ''' <summary>Deletes the rows whose column <paramref name="column"/> is <paramref name="value"/>.</summary>
        Public Sub Delete(ByVal column As String, ByVal value As Object)
            Call New Data.Database().CustomSql("DELETE FROM " & table & " WHERE " & column & " = @Value").AddInputParameter("Value", value).ExecuteNonQuery()
        End Sub

    End Class

End Namespace
