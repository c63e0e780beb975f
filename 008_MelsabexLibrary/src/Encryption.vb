Imports System.Security.Cryptography
Imports System.Text
Imports System.IO

Public Class Encryption

    ''' <summary>
    ''' Shared, unlike the 3DES members; the digest depends on the encoding, so the same text in
    ''' UTF-8 and in UTF-16 gives different 16-byte hashes.
    ''' </summary>
    Public Shared Function MD5Hash(ByVal valueToHash As String, ByVal encoding As Encoding) As Byte()
        Return CType(CryptoConfig.CreateFromName("MD5"), MD5).ComputeHash(encoding.GetBytes(valueToHash))
    End Function

#Region "Symmetric Triple Data Encryption Standard (3DES) Encryption/Decryption"
    ''' <summary>
    ''' Encodes as UTF-8, encrypts, and returns Base64 text so the result can be stored as a string;
    ''' TripleDESDecrypt(String) reverses exactly this.
    ''' </summary>
    Public Function TripleDESEncrypt(ByVal valueToEncrypt As String) As String
        Return Convert.ToBase64String(TripleDESEncrypt(valueToEncrypt, Encoding.UTF8))
    End Function
    Public Function TripleDESEncrypt(ByVal valueToEncrypt As String, ByVal encoding As Encoding) As Byte()
        Dim DES As TripleDES = CType(CryptoConfig.CreateFromName("TripleDES"), TripleDES)
        ' Mode, key and IV must match those set in TripleDESDecrypt, or decryption fails or yields
        ' different bytes.
        DES.Mode = CipherMode.ECB
        DES.Key = DatabaseEncryptionKey()
        DES.IV = New Byte(7) {}  '8 bytes of 0, since TripleDES is a Block-Ciper
        Dim desEncrypter As ICryptoTransform = DES.CreateEncryptor()
        Dim buffer As Byte() = encoding.GetBytes(valueToEncrypt)
        Dim memStream As New MemoryStream(64)
        Dim encryptionStream As New CryptoStream(memStream, desEncrypter, CryptoStreamMode.Write)
        encryptionStream.Write(buffer, 0, buffer.Length)
        ' FlushFinalBlock pads and writes the last partial block; without it the trailing bytes
        ' would be missing from memStream.
        encryptionStream.FlushFinalBlock()
        Return memStream.ToArray()
    End Function

    Public Function TripleDESDecrypt(ByVal valueToDecrypt As String) As String
        ' Expects Base64 as produced by TripleDESEncrypt(String); text that isn't Base64 makes
        ' Convert.FromBase64String throw a FormatException.
        Dim buffer As Byte() = Convert.FromBase64String(valueToDecrypt)
        Return TripleDESDecrypt(buffer, Encoding.UTF8)
    End Function
    Public Function TripleDESDecrypt(ByVal valueToDecrypt As Byte(), ByVal encoding As Encoding) As String

        Dim DES As TripleDES = CType(CryptoConfig.CreateFromName("TripleDES"), TripleDES)
        DES.Mode = CipherMode.ECB
        DES.Key = DatabaseEncryptionKey()
        DES.IV = New Byte(7) {}  '8 bytes of 0, since TripleDES is a Block-Ciper
        Dim desDecrypter As ICryptoTransform = DES.CreateDecryptor()
        Dim memStream As New MemoryStream(64)
        Dim decryptionStream As New CryptoStream(memStream, desDecrypter, CryptoStreamMode.Write)
        decryptionStream.Write(valueToDecrypt, 0, valueToDecrypt.Length)
        ' With a different key or damaged input, removing the padding here fails with a
        ' CryptographicException.
        decryptionStream.FlushFinalBlock()

        Return encoding.GetString(memStream.ToArray)
    End Function


    Private Function DatabaseEncryptionKey() As Byte()
        '-- The 24-byte key, as 48 hex digits in the setting MELSABEX/Melsabex.Data->DatabaseEncryptionKey
        Dim strKey As String = Config.GetConfigEx("MELSABEX/Melsabex.Data", "DatabaseEncryptionKey")
        ' Turns each pair of hex digits into one byte, e.g. "0AFF" becomes {10, 255}; an odd
        ' trailing digit is dropped, and a result that isn't 16 or 24 bytes makes the DES.Key
        ' assignment throw.
        Return Enumerable.Range(0, strKey.Length \ 2).Select(Function(i) Convert.ToByte(strKey.Substring(i * 2, 2), 16)).ToArray
    End Function

#End Region

End Class
