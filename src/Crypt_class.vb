Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Reversible encryption of short texts under a key: AES with the SHA-256 hash of the key, a new
''' random IV in front of each cipher text, the whole given as Base64.
''' </summary>
Public Class Crypt_class
    Private maKey As Byte()

    Public Sub New(ByVal sKey As String)
        Using oSha As SHA256 = SHA256.Create()
            maKey = oSha.ComputeHash(Encoding.UTF8.GetBytes(sKey))
        End Using
    End Sub

    Public Function EncryptData(ByVal sPlainText As String) As String
        Using oAes As Aes = Aes.Create()
            oAes.Key = maKey
            oAes.GenerateIV()
            Dim aPlain As Byte() = Encoding.UTF8.GetBytes(sPlainText)
            Dim aCipher As Byte() = oAes.CreateEncryptor().TransformFinalBlock(aPlain, 0, aPlain.Length)
            Return Convert.ToBase64String(oAes.IV.Concat(aCipher).ToArray)
        End Using
    End Function

    Public Function DecryptData(ByVal sEncryptedText As String) As String
        Dim aData As Byte() = Convert.FromBase64String(sEncryptedText)
        Using oAes As Aes = Aes.Create()
            oAes.Key = maKey
            oAes.IV = aData.Take(16).ToArray
            Dim aPlain As Byte() = oAes.CreateDecryptor().TransformFinalBlock(aData, 16, aData.Length - 16)
            Return Encoding.UTF8.GetString(aPlain)
        End Using
    End Function
End Class
