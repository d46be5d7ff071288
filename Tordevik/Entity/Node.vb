Namespace Tordevik.Entity

    ''' <summary>A column of the site (a row of tordevik_Columns): ColumnType 0 holds content, 1 is a link, 2 a single page.</summary>
    Public Class Node
        Public Property ColumnId As Integer
        Public Property SiteId As Integer
        Public Property ParentId As Integer
        Public Property ColumnName As String = ""
        Public Property ColumnType As Integer
        Public Property ColumnCode As String = ""
        Public Property ColumnAlias As String = ""
        Public Property ModelId As Integer
        Public Property IsEnable As Boolean = True
        Public Property ShowInNavigator As Boolean = True
        Public Property ShowOrder As Integer
        Public Property Introduction As String = ""
        Public Property NaviPicture As String = ""
        Public Property NaviPosition As String = ""
        Public Property ContentPosition As String = ""
        Public Property MetaKeywords As String = ""
        Public Property MetaDescription As String = ""
        Public Property AllowContribute As Boolean
        Public Property AllowComment As Boolean = True
        Public Property AllowContent As Boolean = True
        Public Property IsListDynamicView As Boolean = True
        Public Property ListDynamicTempletPage As String = ""
        Public Property ListHtmlTempletPage As String = ""
        Public Property ColumnHtmlPageName As String = ""
        Public Property IsContentDynamicView As Boolean = True
        Public Property ContentDynamicTempletPage As String = ""
        Public Property ContentHtmlTempletPage As String = ""
        Public Property ContentHtmlPagePathRule As String = ""
        Public Property PurviewType As Integer = 1
        ''' <summary>The roles (ids separated by commas) that may view the column when PurviewType is 3.</summary>
        Public Property UserGroups As String = ""
        ''' <summary>The comment vote group of the column's content (0: none).</summary>
        Public Property VoteGroupId As Integer
        ''' <summary>The class of custom fields that the column's content has (0: none).</summary>
        Public Property FieldClassId As Integer
        Public Property AwardScore As Integer
        Public Property SpendScore As Integer
        Public Property ScoreType As Integer
        ''' <summary>How reading the column's content is charged (SpendScore of ScoreType), the number of the form's choice: 1 once, 2 again after
        ''' ChargeTimes reads, 3 again when ChargeHours hours and ChargeTimes reads are both past, 4 again after ChargeHours hours, 5 again when
        ''' either is past, 6 again at each read; 7 no charge but a least score, MinScore of ScoreType.</summary>
        Public Property ChargeMode As Integer = 1
        Public Property ChargeHours As Integer
        Public Property ChargeTimes As Integer
        Public Property MinScore As Integer
        Public Property Percentage As Decimal
        Public Property UrlAddress As String = ""
        Public Property ReleaseColumnPage As Boolean
        Public Property RelationColumns As String = ""
        Public Property ReleaseSpecialPage As Boolean
        Public Property RelationSpecials As String = ""

        ''' <summary>The column's depth in the tree (0 at the top), set by the list.</summary>
        Public Property Depth As Integer
    End Class

End Namespace
