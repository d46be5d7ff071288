Namespace Tordevik.MembershipModule.BLL

    ''' <summary>The avatars that users pick from (tordevik_UserPics): an address and an order (smaller first).</summary>
    Public Class UserPics

        Public Function GetPics() As DataTable
            Return New Data.Database().CustomSql("SELECT PicId, Url, [Order] FROM tordevik_UserPics ORDER BY [Order], PicId").ToDataTable()
        End Function

        ''' <summary>The avatar's row, or Nothing.</summary>
        Public Function GetPic(ByVal picId As Integer) As DataRow
            Return DAL.FirstRow(New Data.Database().CustomSql("SELECT PicId, Url, [Order] FROM tordevik_UserPics WHERE PicId = @PicId").AddInputParameter("PicId", picId))
        End Function

        ''' <summary>Adds an avatar (<paramref name="picId"/> 0) or saves the avatar.</summary>
        Public Sub SavePic(ByVal picId As Integer, ByVal url As String, ByVal order As Integer)
            Call New Data.Database().CustomSql(If(picId = 0, "INSERT INTO tordevik_UserPics (Url, [Order]) VALUES (@Url, @Order)", "UPDATE tordevik_UserPics SET Url = @Url, [Order] = @Order WHERE PicId = @PicId")) _
                .AddInputParameter("Url", url).AddInputParameter("Order", order).AddInputParameter("PicId", picId).ExecuteNonQuery()
        End Sub

        Public Sub DeletePic(ByVal picId As Integer)
            Call New Data.Database().CustomSql("DELETE FROM tordevik_UserPics WHERE PicId = @PicId").AddInputParameter("PicId", picId).ExecuteNonQuery()
        End Sub

    End Class

End Namespace
