' Holds one tordevik_Users row, column for column, as Users.ReadUser fills it and the Users
' methods return it.
Namespace Tordevik.MembershipModule.Entity

    Partial Public Class UserInfo
        Public Property UserId As Integer
        Public Property UserName As String
        Public Property Email As String
        Public Property IsApproved As Boolean
        Public Property CreateDate As DateTime
        Public Property LastLoginDate As DateTime
        Public Property LastLoginIp As String
    End Class

End Namespace
