Namespace Tordevik.DAL

    ''' <summary>The news articles (tordevik_News) of the columns.</summary>
    Public Class NewsBll

        ''' <summary>The columns an article is saved from the edit pages' controls, in this order.</summary>
        Public Shared ReadOnly EditColumns() As String = {"Title", "SubTitle", "NewsType", "OpenUrl", "Author", "Source", "Tags", "ImageUrl", "Thumbnails", "Intro", "Content", "MetaKeywords", "MetaDescription", "ShowOrder", "State", "AllowComment", "CommentRequireAudit", "Properties", "AllCount", "DayCount", "WeekCount", "MonthCount", "PurView", "ViewRoles", "LastEditUser",
            "MinScoreType", "MinScore", "ChargeMode", "RepeatMode", "ChargeHours", "ChargeTimes", "ScoreType", "SpendScore", "IsDynamicView", "DynamicTempletPage", "HtmlTempletPage"}

        ''' <summary>The number of news articles, or of those of the column when <paramref name="columnId"/> is not 0.</summary>
        Public Function Count(ByVal columnId As Integer) As Integer
            Return CInt(New Data.Database().CustomSql("SELECT COUNT(*) FROM tordevik_News WHERE @ColumnId = 0 OR ColumnId = @ColumnId").AddInputParameter("ColumnId", columnId).ToScalar())
        End Function

        ''' <summary>The fields the list searches in, by the search type's value.</summary>
        Private Shared ReadOnly SearchFields() As String = {"Title", "Content", "CreateUser", "LastEditUser"}

        ''' <summary>The articles of the column (all when 0) whose field of <paramref name="searchType"/> holds <paramref name="key"/>, by weight then newest.</summary>
        Public Function GetList(ByVal columnId As Integer, ByVal searchType As Integer, ByVal key As String) As DataTable
            Return New Data.Database().CustomSql("SELECT * FROM tordevik_News WHERE (@ColumnId = 0 OR ColumnId = @ColumnId) AND " & SearchFields(searchType) & " LIKE @Key ORDER BY ShowOrder DESC, NewsId DESC") _
                .AddInputParameter("ColumnId", columnId).AddInputParameter("Key", "%" & key & "%").ToDataTable()
        End Function

        ''' <summary>The article, or Nothing.</summary>
        Public Function GetNews(ByVal newsId As Integer) As DataRow
            Return FirstRow(New Data.Database().CustomSql("SELECT * FROM tordevik_News WHERE NewsId = @NewsId").AddInputParameter("NewsId", newsId))
        End Function

        ''' <summary>Adds an article to the column with the values of <see cref="EditColumns"/>, made by <paramref name="userName"/>; its id.</summary>
        Public Function Add(ByVal columnId As Integer, ByVal userName As String, ByVal values As Dictionary(Of String, Object)) As Integer
            Dim sql As Data.CustomSqlBuilder = New Data.Database().CustomSql("INSERT INTO tordevik_News (ColumnId, CreateUser, CreateDate, " & String.Join(", ", EditColumns) & ") VALUES (@ColumnId, @CreateUser, GETDATE(), @" & String.Join(", @", EditColumns) & "); SELECT SCOPE_IDENTITY()")
            sql.AddInputParameter("ColumnId", columnId).AddInputParameter("CreateUser", userName)
            For Each name As String In EditColumns
                sql.AddInputParameter(name, values(name))
            Next
            Return CInt(sql.ToScalar())
        End Function

        ''' <summary>Saves the values of <see cref="EditColumns"/> of the article.</summary>
        Public Sub Update(ByVal newsId As Integer, ByVal values As Dictionary(Of String, Object))
            Dim sql As Data.CustomSqlBuilder = New Data.Database().CustomSql("UPDATE tordevik_News SET " & String.Join(", ", Array.ConvertAll(EditColumns, Function(name) name & " = @" & name)) & " WHERE NewsId = @NewsId")
            sql.AddInputParameter("NewsId", newsId)
            For Each name As String In EditColumns
                sql.AddInputParameter(name, values(name))
            Next
            sql.ExecuteNonQuery()
        End Sub

        ''' <summary>The values of the article's custom fields (tordevik_NewsFieldValues), by field name.</summary>
        Public Function GetFieldValues(ByVal newsId As Integer) As Dictionary(Of String, String)
            Return New Data.Database().CustomSql("SELECT FieldName, FieldValue FROM tordevik_NewsFieldValues WHERE NewsId = @NewsId").AddInputParameter("NewsId", newsId).ToDataTable() _
                .Rows.Cast(Of DataRow)().ToDictionary(Function(row) CStr(row("FieldName")), Function(row) CStr(row("FieldValue")))
        End Function

        ''' <summary>Saves the values (by field name) of the article's custom fields.</summary>
        Public Sub SaveFieldValues(ByVal newsId As Integer, ByVal values As Dictionary(Of String, String))
            FormBll.SaveValues("tordevik_NewsFieldValues", "NewsId", newsId, values)
        End Sub

        ''' <summary>Deletes the article with its comments and their replies.</summary>
        Public Sub Delete(ByVal newsId As Integer)
            Call New Data.Database().CustomSql("DELETE FROM tordevik_Comments WHERE NewsId = @NewsId OR ParentId IN (SELECT CommentId FROM tordevik_Comments WHERE NewsId = @NewsId); DELETE FROM tordevik_News WHERE NewsId = @NewsId").AddInputParameter("NewsId", newsId).ExecuteNonQuery()
        End Sub

        ''' <summary>Moves the article to another column.</summary>
        Public Sub Move(ByVal newsId As Integer, ByVal columnId As Integer)
            Call New Data.Database().CustomSql("UPDATE tordevik_News SET ColumnId = @ColumnId WHERE NewsId = @NewsId").AddInputParameter("ColumnId", columnId).AddInputParameter("NewsId", newsId).ExecuteNonQuery()
        End Sub

        ''' <summary>The size of the thumbnails made of the articles' pictures and whether those get a watermark (one row).</summary>
        Public Function GetUploadSettings() As DataRow
            Return New Data.Database().CustomSql("SELECT * FROM tordevik_NewsUploadSettings").ToDataTable().Rows(0)
        End Function

        Public Sub SaveUploadSettings(ByVal thumbnailWidth As Integer, ByVal thumbnailHeight As Integer, ByVal enableWaterMark As Boolean)
            Call New Data.Database().CustomSql("UPDATE tordevik_NewsUploadSettings SET ThumbnailWidth = @ThumbnailWidth, ThumbnailHeight = @ThumbnailHeight, EnableWaterMark = @EnableWaterMark") _
                .AddInputParameter("ThumbnailWidth", thumbnailWidth).AddInputParameter("ThumbnailHeight", thumbnailHeight).AddInputParameter("EnableWaterMark", enableWaterMark).ExecuteNonQuery()
        End Sub

        ''' <summary>The column's name, or Nothing.</summary>
        Public Function GetColumnName(ByVal columnId As Integer) As String
            Dim name As Object = New Data.Database().CustomSql("SELECT ColumnName FROM tordevik_Columns WHERE ColumnId = @ColumnId").AddInputParameter("ColumnId", columnId).ToScalar()
            Return If(name Is Nothing OrElse IsDBNull(name), Nothing, CStr(name))
        End Function

    End Class

End Namespace
