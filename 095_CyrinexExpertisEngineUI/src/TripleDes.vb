' Encrypts and decrypts strings with Triple DES under a fixed IV and a key derived from
' ExpertisApp.EnterpriseId, carrying the ciphertext as Base64. Encrypt goes UTF-8 → encrypt →
' Base64 and Decrypt reverses it; both return "" for "". Only the same enterprise ID can decrypt a
' value.
Imports System.IO
Imports System.Text
Imports System.Security.Cryptography

Public Class TripleDES


    ''' <summary>
    ''' Shared by both directions; changing it breaks decryption of stored values.
    ''' </summary>
    Private iv As Byte() = {219, 200, 178, 69, 26, 68, 110, 65}

    Public Function Encrypt(ByVal plainText As String) As String

        If plainText = "" Then Return ""

        Dim textConverter As New UTF8Encoding()

        Dim dataToEncrypt As Byte() = textConverter.GetBytes(plainText)

        Dim provider As New TripleDESCryptoServiceProvider()
        Dim encryptor As ICryptoTransform = provider.CreateEncryptor(Me.GetKey(), iv)

        ' Create the encrypted stream
        Dim ms As New MemoryStream()
        Dim cs As CryptoStream = New CryptoStream(ms, encryptor, CryptoStreamMode.Write)
        cs.Write(dataToEncrypt, 0, dataToEncrypt.Length)
        ' Writes the padded final block; without it the last bytes would be missing. With the
        ' provider's default PKCS7 padding, 5 UTF-8 bytes become 8 and 8 bytes become 16.
        cs.FlushFinalBlock()

        ' Now the stream has to be converted to byte[]
        ms.Position = 0
        Dim encrypted(CInt(ms.Length - 1)) As Byte
        ms.Read(encrypted, 0, CInt(ms.Length))
        cs.Close()

        Return ByteArrayToStr(encrypted)


    End Function

    Private Function GetKey() As Byte()
        ' The GUID's 16 bytes fill key bytes 0–15, and its first 8 bytes are repeated into 16–23,
        ' giving the 24-byte key Triple DES takes.
        Dim EnterpriseID() As Byte = ExpertisApp.EnterpriseId.ToByteArray()

        Dim key(23) As Byte
        Array.Copy(EnterpriseID, key, 16)
        Array.Copy(EnterpriseID, 0, key, 16, 8)
        Return key
    End Function

    Public Function Decrypt(ByVal input As String) As String

        If input = "" Then Return ""

        Dim provider As New TripleDESCryptoServiceProvider()

        Dim decryptor As ICryptoTransform = provider.CreateDecryptor(Me.GetKey(), iv)

        ' Input that is not Base64 throws a FormatException; a mismatched key typically fails at
        ' FlushFinalBlock with a CryptographicException.
        Dim encrypted() As Byte = StrToByteArray(input)

        Dim ms As New MemoryStream()
        Dim cs As CryptoStream = New CryptoStream(ms, decryptor, CryptoStreamMode.Write)
        cs.Write(encrypted, 0, encrypted.Length)
        cs.FlushFinalBlock()

        ms.Position = 0
        Dim decrypted(CInt(ms.Length - 1)) As Byte
        ms.Read(decrypted, 0, CInt(ms.Length))
        cs.Close()

        Dim textConverter As New UTF8Encoding()
        Return textConverter.GetString(decrypted)

    End Function

    Public Shared Function StrToByteArray(ByVal str As String) As Byte()
        Return System.Convert.FromBase64String(str)
    End Function

    Public Shared Function ByteArrayToStr(ByVal dBytes As Byte()) As String
        Return System.Convert.ToBase64String(dBytes)
    End Function

End Class
