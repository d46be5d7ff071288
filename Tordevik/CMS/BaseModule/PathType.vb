Namespace Tordevik.CMS.BaseModule

    ''' <summary>How the addresses of a site's columns and specials are formed.</summary>
    Public Enum PathType
        Rewrite
    End Enum

End Namespace
