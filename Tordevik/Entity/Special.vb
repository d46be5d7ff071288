Namespace Tordevik.Entity

    ''' <summary>A special topic of the site (a row of tordevik_Specials): one that holds content, or a link (IsLink).</summary>
    Public Class Special
        Public Property SpecialId As Integer
        Public Property SiteId As Integer
        Public Property SpecialName As String = ""
        Public Property SpecialCode As String = ""
        Public Property IsLink As Boolean
        Public Property UrlAddress As String = ""
        Public Property IsEnable As Boolean = True
        Public Property ShowOrder As Integer
        Public Property Introduction As String = ""
        Public Property NaviPicture As String = ""
        Public Property NaviPosition As String = ""
        Public Property MetaKeywords As String = ""
        Public Property MetaDescription As String = ""
        Public Property AllowComment As Boolean = True
        Public Property CommentRequireAudit As Boolean
        Public Property AllowContent As Boolean = True
        Public Property IsDynamicView As Boolean
        Public Property ListDynamicTempletPage As String = ""
        Public Property ListHtmlTempletPage As String = ""
        Public Property SpecialHtmlPageName As String = ""
        Public Property PurviewType As Integer = 1
        ''' <summary>The roles (ids separated by commas) that may view the topic when PurviewType is 3.</summary>
        Public Property UserGroups As String = ""
        ''' <summary>The comment vote group of the topic (0: none).</summary>
        Public Property VoteGroupId As Integer
    End Class

End Namespace
