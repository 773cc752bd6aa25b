Imports System.Security.Cryptography
Imports System.Text

Public Class CMD5
    ' The MD5 digest of the text as 32 lower-case hex digits; GenerateKey feeds it back in.
    Public Function MD5(ByVal s As String) As String
        Dim hash() As Byte
        Using objMD5 As New MD5CryptoServiceProvider
            hash = objMD5.ComputeHash(Encoding.UTF8.GetBytes(s))
        End Using
        Dim sb As New StringBuilder
        For Each b As Byte In hash
            sb.Append(b.ToString("x2"))
        Next
        Return sb.ToString
    End Function
End Class
