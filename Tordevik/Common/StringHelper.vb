' Builds random strings of letters and digits from cryptographic random bytes.
Namespace Tordevik.Common

    Public NotInheritable Class StringHelper

        Private Const Letters As String = "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789"

        ''' <summary>A random string of letters and digits.</summary>
        Public Shared Function GenRandomString(ByVal length As Integer) As String
            Dim bytes(length - 1) As Byte
            Using rng As New Security.Cryptography.RNGCryptoServiceProvider()
                rng.GetBytes(bytes)
            End Using
            ' Each byte picks a character by its remainder modulo 62. For example, byte 200 gives
            ' index 14, which is 'o'. A length of 0 gives an empty string.
            Return New String(bytes.Select(Function(b) Letters(b Mod Letters.Length)).ToArray())
        End Function

    End Class

End Namespace
