Namespace Tordevik.Common

    Public NotInheritable Class WebHelper

        ''' <summary>The posted form value of <paramref name="name"/>, else the query string's, else "".</summary>
        Public Shared Function GetString(ByVal request As HttpRequest, ByVal name As String) As String
            Return If(request.Form(name), If(request.QueryString(name), String.Empty))
        End Function

    End Class

End Namespace
