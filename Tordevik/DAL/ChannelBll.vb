Namespace Tordevik.DAL

    ''' <summary>The sites (channels) under the name that the desktop's stat widget uses.</summary>
    Public Class ChannelBll
        Inherits CMS.BaseModule.BLL.Sites

        Public Function GetChannelIds() As Integer()
            Return New Data.Database().CustomSql("SELECT SiteId FROM tordevik_Sites").ToDataTable().Rows.Cast(Of DataRow)().Select(Function(row) CInt(row("SiteId"))).ToArray()
        End Function

    End Class

End Namespace
