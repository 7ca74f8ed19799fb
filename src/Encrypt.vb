' Encrypts text into Base64 and back with a Rijndael cipher in CBC mode, whose key is derived from
' a pass phrase and salt by PasswordDeriveBytes. Encrypt and Decrypt mirror each other: salt and
' IV are read as ASCII bytes, a key of keySize/8 bytes is derived, and a CryptoStream runs over a
' MemoryStream. Decrypt gives the text back only when it gets the same pass phrase, salt, hash
' name, iteration count, IV and key size that Encrypt used.
Imports System
Imports System.IO
Imports System.Text
Imports System.Security
Imports System.Security.Cryptography


Module Encrypt


Public Class RijndaelSimple
    Public Overloads Shared Function Encrypt(ByVal plainText As String, ByVal passPhrase As String, ByVal saltValue As String, ByVal hashAlgorithm As String, ByVal passwordIterations As Integer, ByVal initVector As String, ByVal keySize As Integer) As String
        '带入参数 明文，密码，salt（可默认为passPhrase），MD5，2，<INIT_VECTOR>，256
        Dim initVectorBytes As Byte()
        initVectorBytes = Encoding.ASCII.GetBytes(initVector)

        Dim saltValueBytes As Byte()
        saltValueBytes = Encoding.ASCII.GetBytes(saltValue)

        '获取明文的字节数
        Dim plainTextBytes As Byte()
        plainTextBytes = Encoding.UTF8.GetBytes(plainText)

        '生成密钥字节
        Dim password As PasswordDeriveBytes
        password = New PasswordDeriveBytes(passPhrase, saltValueBytes, hashAlgorithm, passwordIterations)
        Dim keyBytes As Byte()
        ' keySize is in bits, so 256 gives 32 key bytes. The key length sets the Rijndael key
        ' size, and a length other than 16, 24 or 32 bytes makes CreateEncryptor throw.
        keyBytes = password.GetBytes(keySize / 8)

        Dim symmetricKey As RijndaelManaged
        symmetricKey = New RijndaelManaged()
        symmetricKey.Mode = CipherMode.CBC

        Dim encryptor As ICryptoTransform
        ' With the default 128-bit block, the IV string must come to exactly 16 ASCII bytes, or
        ' this call throws.
        encryptor = symmetricKey.CreateEncryptor(keyBytes, initVectorBytes)

        Dim memoryStream As MemoryStream
        memoryStream = New MemoryStream()

        Dim cryptoStream As CryptoStream
        cryptoStream = New CryptoStream(memoryStream, encryptor, CryptoStreamMode.Write)

        cryptoStream.Write(plainTextBytes, 0, plainTextBytes.Length)
        ' The last block and its padding are written only on FlushFinalBlock, so ToArray must come
        ' after it. For example, 5 UTF-8 bytes come out as one 16-byte block, which is 24 Base64
        ' characters.
        cryptoStream.FlushFinalBlock()

        Dim cipherTextBytes As Byte()

        cipherTextBytes = memoryStream.ToArray()

        memoryStream.Close()
        cryptoStream.Close()

        Dim cipherText As String
        cipherText = Convert.ToBase64String(cipherTextBytes)

        Encrypt = cipherText

    End Function

    Public Overloads Shared Function Decrypt(ByVal cipherText As String, ByVal passPhrase As String, ByVal saltValue As String, ByVal hashAlgorithm As String, ByVal passwordIterations As Integer, ByVal initVector As String, ByVal keySize As Integer) As String
        '解密时带入 密文,密码,salt(可默认passPhrase)，MD5,2，<INIT_VECTOR>,256
        Dim initVectorBytes As Byte()
        initVectorBytes = Encoding.ASCII.GetBytes(initVector)

        Dim saltValueBytes As Byte()
        saltValueBytes = Encoding.ASCII.GetBytes(saltValue)

        Dim cipherTextBytes As Byte()
        cipherTextBytes = Convert.FromBase64String(cipherText)

        ' now the key
        Dim password As PasswordDeriveBytes
        password = New PasswordDeriveBytes(passPhrase, saltValueBytes, hashAlgorithm, passwordIterations)
        Dim keyBytes As Byte()
        keyBytes = password.GetBytes(keySize / 8)

        Dim symmetricKey As RijndaelManaged
        symmetricKey = New RijndaelManaged()
        symmetricKey.Mode = CipherMode.CBC

        Dim decryptor As ICryptoTransform
        decryptor = symmetricKey.CreateDecryptor(keyBytes, initVectorBytes)

        Dim memoryStream As MemoryStream
        memoryStream = New MemoryStream(cipherTextBytes)

        Dim cryptoStream As CryptoStream
        cryptoStream = New CryptoStream(memoryStream, decryptor, CryptoStreamMode.Read)

        Dim plainTextBytes As Byte()
        ' ReDim sets the upper bound, so the buffer is one byte longer than the cipher text. Once
        ' padding is removed, the plain text is never longer than that, so it always fits.
        ReDim plainTextBytes(cipherTextBytes.Length)
        Dim decryptedByteCount As Integer
        decryptedByteCount = cryptoStream.Read(plainTextBytes, 0, plainTextBytes.Length)
        ' A single Read may return only part of the text, so the rest is read until none is left.
        Dim readCount As Integer = decryptedByteCount
        Do While readCount > 0
            readCount = cryptoStream.Read(plainTextBytes, decryptedByteCount, plainTextBytes.Length - decryptedByteCount)
            decryptedByteCount = decryptedByteCount + readCount
        Loop

        memoryStream.Close()
        cryptoStream.Close()

        Dim plainText As String
        ' Only the bytes actually counted are decoded, and the unused tail of the buffer is
        ' ignored.
        plainText = Encoding.UTF8.GetString(plainTextBytes, 0, decryptedByteCount)

        Decrypt = plainText

    End Function

End Class


End Module
