Namespace Tordevik.DAL

    ''' <summary>The membership users under the name that the desktop's stat widget uses.</summary>
    Public Class UserBll
        Inherits MembershipModule.BLL.Users
    End Class

End Namespace
