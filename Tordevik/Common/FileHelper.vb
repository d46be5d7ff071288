' Reads a whole text file into one string, decoding it as UTF-8.
Namespace Tordevik.Common

    Public NotInheritable Class FileHelper

        Public Shared Function ReadFile(ByVal path As String) As String
            Return File.ReadAllText(path, Encoding.UTF8)
        End Function

    End Class

End Namespace
