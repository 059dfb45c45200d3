Imports System.Security.Cryptography

''' <summary>
''' Encrypts the user name and password of an account for Servers.xml and decrypts them again.
''' </summary>
Public Class Security

    ''' <summary>
    ''' The key is the 16-byte MD5 hash of a fixed text, so it is the same on every run and data
    ''' written to Servers.xml earlier can still be decrypted; TripleDES accepts a 16-byte key.
    ''' </summary>
    Private Shared ReadOnly Key() As Byte = MD5.Create.ComputeHash(Text.Encoding.UTF8.GetBytes("POPinator.Servers"))

    Private Shared Function Provider() As TripleDESCryptoServiceProvider
        ' Each call builds a fresh provider with the same key, mode and padding, so encryption and
        ' decryption always agree.
        Return New TripleDESCryptoServiceProvider With {.Key = Key, .Mode = CipherMode.ECB, .Padding = PaddingMode.PKCS7}
    End Function

    Public Function EncryptText(ByVal PlainText As String) As String
        ' Nothing is encrypted as an empty string, which still gives one padded 8-byte block and
        ' so non-empty Base64 text.
        Dim data() As Byte = Text.Encoding.UTF8.GetBytes(If(PlainText, String.Empty))
        Using tdes As TripleDESCryptoServiceProvider = Provider()
            Return Convert.ToBase64String(tdes.CreateEncryptor.TransformFinalBlock(data, 0, data.Length))
        End Using
    End Function

    Public Function DecryptText(ByVal CipherText As String) As String
        ' Empty or missing text returns an empty string without decrypting. Text that is not valid
        ' Base64 or was not made by EncryptText throws.
        If String.IsNullOrEmpty(CipherText) Then Return String.Empty
        Dim data() As Byte = Convert.FromBase64String(CipherText)
        Using tdes As TripleDESCryptoServiceProvider = Provider()
            Return Text.Encoding.UTF8.GetString(tdes.CreateDecryptor.TransformFinalBlock(data, 0, data.Length))
        End Using
    End Function

End Class
