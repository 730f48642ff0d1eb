Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Verschlüsselung der Benutzerpasswörter: Base64 des SHA-256-Hashwerts der UTF-8-Bytes.
''' </summary>
Public Class crypt

    Public Function encryptString(ByVal s As String) As String
        Using sha As SHA256 = SHA256.Create()
            Return Convert.ToBase64String(sha.ComputeHash(Encoding.UTF8.GetBytes(s)))
        End Using
    End Function

End Class
