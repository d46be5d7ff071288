Namespace Tordevik.MembershipModule

    ''' <summary>The outcome of creating a user.</summary>
    Public Enum UserCreateUpdateStatus
        Created
        InvalidUserName
        InvalidPassword
        DuplicateUserName
    End Enum

End Namespace
