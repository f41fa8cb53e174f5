Imports System.IO
Imports System.Security.Cryptography

Namespace Util
''' <summary>
''' Encrypts a byte array into a file with Rijndael and decrypts such a file back into bytes; both
''' methods allocate their key and IV buffers the same way and zero them afterwards.
''' </summary>
Public Class FileEncryption
    Shared Sub EncryptToFile(ByVal _byteData() As Byte, ByVal _strFilePath As String)
        ' 32 bytes makes a 256-bit key.
        Dim _key() As Byte = New System.Byte(31) {}

        ' 16 bytes matches the 128-bit block size RijndaelManaged uses by default, and the IV
        ' length must equal the block size.
        Dim _byteIV() As Byte = New System.Byte(15) {}


        ' Instanciate the Managed version of Rijndael
        Dim _RijndaelCSP As RijndaelManaged = Nothing
        Dim _msEncrypt As MemoryStream = Nothing
        Dim _csEncrypt As CryptoStream = Nothing
        Dim _swWriter As StreamWriter = Nothing

        Try
            ' The defaults apply: CBC mode with PKCS7 padding, so the output is padded to a
            ' multiple of 16 bytes.
            _RijndaelCSP = New RijndaelManaged()

            ' Get the key and IV for the Rijndael instance
            _RijndaelCSP.Key = _key
            _RijndaelCSP.IV = _byteIV

            Dim _encryptor As ICryptoTransform = _RijndaelCSP.CreateEncryptor()

            ' FileMode.Create replaces any existing file at the path.
            Dim _fsEncrypt As New FileStream(_strFilePath, FileMode.Create, FileAccess.Write)
            Dim _cryptStream As New CryptoStream(_fsEncrypt, _encryptor, CryptoStreamMode.Write)

            _cryptStream.Write(_byteData, 0, _byteData.Length)

            ' Closing the CryptoStream writes the final padded block and also closes the
            ' FileStream beneath it.
            _cryptStream.Close()

        Finally
            If _swWriter IsNot Nothing Then _swWriter.Close()
            If _csEncrypt IsNot Nothing Then _csEncrypt.Close()
            If _msEncrypt IsNot Nothing Then _msEncrypt.Close()
            ' Clear releases the algorithm object and zeroes its internal key material.
            If _RijndaelCSP IsNot Nothing Then _RijndaelCSP.Clear()

            If _key IsNot Nothing Then Array.Clear(_key, 0, _key.Length)
            If _byteIV IsNot Nothing Then Array.Clear(_byteIV, 0, _byteIV.Length)
        End Try
    End Sub

    Shared Function DecryptFromFile(ByVal _strFilePath As String) As Byte()
        Dim _key() As Byte = New System.Byte(31) {}

        Dim _byteIV() As Byte = New System.Byte(15) {}

        ' Instanciate the Managed version of Rijndael
        Dim _RijndaelCSP As RijndaelManaged = Nothing
        Dim _srReader As StreamReader = Nothing
        Dim _csDecrypt As CryptoStream = Nothing
        Dim _byteResult() As Byte = Nothing
        Try
            _RijndaelCSP = New RijndaelManaged()

            ' Get the key and IV for the Rijndael instance
            _RijndaelCSP.Key = _key
            _RijndaelCSP.IV = _byteIV

            ' Create a decrytor to perform the stream transform.
            Dim _decryptor As ICryptoTransform = _RijndaelCSP.CreateDecryptor()
            ' FileMode.Open throws FileNotFoundException when the path does not exist.
            Dim _fsDecrypt As New FileStream(_strFilePath, FileMode.Open, FileAccess.Read)
            Dim _cryptStream As New CryptoStream(_fsDecrypt, _decryptor, CryptoStreamMode.Read)

            ' The ciphertext length bounds the plaintext, since padding only adds bytes: 20
            ' plaintext bytes encrypt to 32, so the buffer gets 32 slots and Read reports 20.
            Dim _byteBuffer(CInt(_fsDecrypt.Length) - 1) As Byte


            ' Read returns the count of decrypted bytes placed in the buffer, with the padding
            ' removed.
            Dim _byteCount As Integer = _cryptStream.Read(_byteBuffer, 0, _byteBuffer.Length)
            ' Trims the buffer to the bytes read; a count of zero leaves an empty array.
            ReDim Preserve _byteBuffer(_byteCount - 1)
            _byteResult = _byteBuffer
            _cryptStream.Close()
        Finally
            If _srReader IsNot Nothing Then _srReader.Close()
            If _csDecrypt IsNot Nothing Then _csDecrypt.Close()
            If _RijndaelCSP IsNot Nothing Then _RijndaelCSP.Clear()

            If _key IsNot Nothing Then Array.Clear(_key, 0, _key.Length)
            If _byteIV IsNot Nothing Then Array.Clear(_byteIV, 0, _byteIV.Length)
        End Try
        Return _byteResult

    End Function
End Class
End Namespace
