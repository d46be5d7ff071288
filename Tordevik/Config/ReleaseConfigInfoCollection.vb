Namespace Tordevik.Config

    ''' <summary>A site's release settings, stored with the site as XML.</summary>
    <Serializable()>
    Public Class ReleaseConfigInfoCollection
        Inherits List(Of ReleaseConfigInfo)
    End Class

    <Serializable()>
    Public Class ReleaseConfigInfo
    End Class

End Namespace
