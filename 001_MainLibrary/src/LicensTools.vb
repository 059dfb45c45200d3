Imports System
Imports System.IO
Imports System.Text
Imports System.Configuration
Imports System.Security.Cryptography
Imports System.Security.Principal
Imports System.Management
Imports Microsoft.Win32

''' <summary>
''' Shared helpers that encrypt and decrypt strings with key bytes read from the local machine's
''' registry, return the current Windows user name and read appSettings values.
''' </summary>
Class LicensTools

    ''' <summary>
    ''' Returns the Base64 form of the Rijndael-encrypted ASCII bytes of the text; decryption needs
    ''' the same registry values on the machine. Text that is empty, or empty after cutting at the
    ''' first null character, returns String.Empty.
    ''' </summary>
    Shared Function EncryptString128Bit(ByVal vstrTextToBeEncrypted As String) As String
        Dim bytValue() As Byte
        Dim bytEncoded() As Byte

        Dim objMemoryStream As IO.MemoryStream
        Dim objCryptoStream As CryptoStream
        Dim objRijndaelManaged As RijndaelManaged
        ' ** Remove any unwanted characters that may crop up.
        If vstrTextToBeEncrypted.IndexOf(Chr(0)) >= 0 Then
            ' Cuts at the first null character, so "ab" & Chr(0) & "cd" becomes "ab".
            vstrTextToBeEncrypted = vstrTextToBeEncrypted.Substring(0, vstrTextToBeEncrypted.IndexOf(Chr(0)))
        End If

        ' ** Trap for any potential error.
        If vstrTextToBeEncrypted.Length < 1 Then
            Return String.Empty
        End If

        ' ** Place the text to be encrypted into a byte array.
        bytValue = System.Text.Encoding.ASCII.GetBytes(vstrTextToBeEncrypted.ToCharArray)
        ' ** Create a new instance of the RijndaelManaged class.
        objRijndaelManaged = New RijndaelManaged

        With objRijndaelManaged

            ' MaxSize is in bits, so 256 / 8 gives a 32-byte key. The IV keeps the default block
            ' length of 16 bytes and is cut from the same registry bytes, so it equals the key's
            ' first 16 bytes.
            .Key = getCryptoKey(CInt(.LegalKeySizes(0).MaxSize / 8))
            .IV = getCryptoKey(.IV.Length)

        End With

        ' ** With the MemoryStream mem, encrypt the random code using the Key and
        ' ** IV, which is converted to base64.
        Try
            objMemoryStream = New IO.MemoryStream
            objCryptoStream = New CryptoStream( _
            objMemoryStream, _
            objRijndaelManaged.CreateEncryptor(), _
            CryptoStreamMode.Write)

            objCryptoStream.Write(bytValue, 0, bytValue.Length)

            ' Writes the padded final block; without it the last partial block would be missing
            ' from the output.
            objCryptoStream.FlushFinalBlock()
            bytEncoded = objMemoryStream.ToArray()
            objMemoryStream.Close()

            objCryptoStream.Close()
        Catch
        End Try

        Return Convert.ToBase64String(bytEncoded)

    End Function

    ''' <summary>
    ''' Mirrors EncryptString128Bit with the same key and IV derivation, then decodes the Base64
    ''' input and decrypts it into a zero-filled buffer.
    ''' </summary>
    Shared Function DecryptString128Bit( _
     ByVal vstrStringToBeDecrypted As String) As String

        Dim objRijndaelManaged As New RijndaelManaged

        Dim bytDataToBeDecrypted() As Byte
        Dim bytTemp() As Byte

        ' ** Do the same process but in reverse.
        With objRijndaelManaged
            .Key = getCryptoKey(CInt(.LegalKeySizes(0).MaxSize / 8))
            .IV = getCryptoKey(.IV.Length)
        End With

        bytDataToBeDecrypted = Convert.FromBase64String(vstrStringToBeDecrypted)
        ' A VB ReDim bound is the last index, so the buffer is one byte longer than the
        ' ciphertext. Padded ciphertext is longer than its plaintext, so zero bytes follow the
        ' text, e.g. 5 characters give 16 encrypted bytes, a 17-byte buffer and 5 characters back.
        ReDim bytTemp(bytDataToBeDecrypted.Length)

        ' ** Again, to carry out decryption we simply pass the encrypted data, the
        ' ** Key and the IV to the decryption object.
        Try
            Dim objMemoryStream As New IO.MemoryStream(bytDataToBeDecrypted)

            Dim objCryptoStream As New CryptoStream( _
             objMemoryStream, _
             objRijndaelManaged.CreateDecryptor(), _
             CryptoStreamMode.Read)

            objCryptoStream.Read(bytTemp, 0, bytTemp.Length)

            objCryptoStream.FlushFinalBlock()
            objMemoryStream.Close()
            objCryptoStream.Close()
        Catch

        End Try

        Dim strReturnString As String = System.Text.Encoding.ASCII.GetString(bytTemp)
        Return strReturnString.Substring(0, strReturnString.IndexOf(Chr(0)))

    End Function
    ''' <summary>
    ''' Prefers the binary DigitalProductId value and otherwise falls back to the ASCII bytes of the
    ''' ProductID string.
    ''' </summary>
    Private Shared Function getCryptoKey(ByVal maxSize As Integer) As Byte()
        Dim Key As Byte()
        Dim Reg As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion", False)

        If Not Reg.GetValue("DigitalProductId") Is Nothing Then
            Key = CType(Reg.GetValue("DigitalProductId"), Byte())
        Else
            Reg = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion", False)
            Dim ProductID As String = Reg.GetValue("ProductID", "").ToString()
            Key = System.Text.Encoding.ASCII.GetBytes(ProductID.ToCharArray())
        End If

        ' Resizes to maxSize bytes, padding with zeros or truncating, e.g. a 20-byte value becomes
        ' 32 bytes for the key and 16 for the IV.
        ReDim Preserve Key(maxSize - 1)

        Return Key
    End Function


    Friend Shared Function GetUserName() As String
        Dim aktUser As New WindowsPrincipal(WindowsIdentity.GetCurrent)
        Dim sUser As String = aktUser.Identity.Name
        Return sUser.Substring(sUser.IndexOf("\") + 1)
    End Function

    Public Shared Function GetString(ByVal key As String, Optional ByVal DefaulValue As String = "") As String
        Dim temp As String = ConfigurationSettings.AppSettings.Get(key)
        ' A VB "=" comparison against Nothing also matches "", so a key that is missing or set to
        ' an empty value returns the default.
        If temp = Nothing Then Return DefaulValue
        Return temp
    End Function

End Class
