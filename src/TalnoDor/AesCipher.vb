Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Encrypts and decrypts text with AES in CBC mode and PKCS7 padding, deriving a 32-byte key from
''' the caller's password with Rfc2898DeriveBytes (PBKDF2), using the instance's salt and iteration
''' count. The constructor derives the 16-byte IV once from the large salt, so every operation on an
''' instance shares it, and the same password and plaintext always give the same ciphertext. Encrypt
''' and Decrypt handle whole strings through Base64. CreateEncryptStream and CreateDecryptStream
''' wrap a caller's stream for incremental work. Decryption only succeeds on an instance built from
''' the same salt text, iterations and large salt, and the getters return these values.
''' </summary>
Public NotInheritable Class AesCipher
    ''' <summary>
    ''' These defaults from AppConstants are replaced by the parameterized constructor before Salt
    ''' and IV are computed.
    ''' </summary>
    Dim SaltText As String = AppConstants.Salt
    Dim Iterations As Integer = AppConstants.Iterations
    Dim LargeSalt As String = AppConstants.LargeSalt
    ''' <summary>
    ''' UTF-8 bytes of SaltText, reused both for the IV and for every key derivation.
    ''' </summary>
    Dim Salt As Byte()
    Dim IV As Byte()
    Public Sub New()
        ' Salt must be set before this line, because the Rfc2898DeriveBytes call on the next line
        ' reads it.
        Salt = Encoding.UTF8.GetBytes(SaltText)
        Dim DBSalt As New Security.Cryptography.Rfc2898DeriveBytes(LargeSalt, Salt, Iterations)
        ' Sixteen bytes match AES's 128-bit block size.
        IV = DBSalt.GetBytes(16)
    End Sub

    Public Sub New(ByVal mySalt As String, ByVal myIterations As Integer, ByVal myLargeSalt As String)
        SaltText = mySalt
        Iterations = myIterations
        LargeSalt = myLargeSalt

        Salt = Encoding.UTF8.GetBytes(SaltText)
        Dim DBSalt As New Security.Cryptography.Rfc2898DeriveBytes(LargeSalt, Salt, Iterations)
        IV = DBSalt.GetBytes(16)
    End Sub

    Public Function GetSalt() As String
        Return SaltText
    End Function

    Public Function GetIterations() As Integer
        Return Iterations
    End Function

    Public Function GetLargeSalt() As String
        Return LargeSalt
    End Function

    Public Function CreateEncryptStream(ByVal inputText As String, ByRef DBMemoryStream As Stream) As CryptoStream
        ' Each call runs a fresh key derivation, so its cost grows with Iterations.
        Dim DBSalt As New Security.Cryptography.Rfc2898DeriveBytes(inputText, Salt, Iterations)
        Dim DBKey As Byte() = DBSalt.GetBytes(32)
        Dim DBRijndaelManaged As New System.Security.Cryptography.RijndaelManaged
        DBRijndaelManaged.KeySize = 256
        DBRijndaelManaged.BlockSize = 128
        DBRijndaelManaged.Mode = CipherMode.CBC
        DBRijndaelManaged.Padding = PaddingMode.PKCS7
        Dim DBRijndaelManagedCreateEncryptor As System.Security.Cryptography.ICryptoTransform = DBRijndaelManaged.CreateEncryptor(DBKey, IV)
        ' The caller writes plaintext into this stream and must call FlushFinalBlock or Close so
        ' the last padded block reaches DBMemoryStream.
        Dim DBCryptoStream As New CryptoStream(DBMemoryStream, DBRijndaelManagedCreateEncryptor, CryptoStreamMode.Write)
        Return DBCryptoStream
    End Function

    Public Function CreateDecryptStream(ByVal inputText As String, ByRef DBMemoryStream As Stream) As CryptoStream
        'Note: Very similar to the encryption process.
        Dim DBSalt As New Security.Cryptography.Rfc2898DeriveBytes(inputText, Salt, Iterations)
        Dim DBKey As Byte() = DBSalt.GetBytes(32)
        Dim DBRijndaelManaged As New System.Security.Cryptography.RijndaelManaged
        DBRijndaelManaged.KeySize = 256
        DBRijndaelManaged.BlockSize = 128
        DBRijndaelManaged.Mode = CipherMode.CBC
        DBRijndaelManaged.Padding = PaddingMode.PKCS7
        Dim DBRijndaelManagedCreateDecryptor As ICryptoTransform = DBRijndaelManaged.CreateDecryptor(DBKey, IV)
        ' Write mode here as well: ciphertext written in comes out as plaintext in DBMemoryStream.
        ' A wrong password or salt usually shows up as a CryptographicException when the final
        ' block is flushed.
        Dim DBCryptoStream As New CryptoStream(DBMemoryStream, DBRijndaelManagedCreateDecryptor, CryptoStreamMode.Write)
        Return DBCryptoStream
    End Function

    Public Function Encrypt(ByVal inputText As String, ByVal key As String) As String
        Dim plaintext As Byte() = Encoding.UTF8.GetBytes(inputText)
        Dim DBSalt As New Security.Cryptography.Rfc2898DeriveBytes(key, Salt, Iterations)
        Dim DBKey As Byte() = DBSalt.GetBytes(32)
        Dim DBRijndaelManaged As New System.Security.Cryptography.RijndaelManaged
        ' The 32-byte key passed to CreateEncryptor gives a 256-bit key, and the default 128-bit
        ' block fits the 16-byte IV, so the output matches CreateDecryptStream.
        DBRijndaelManaged.Mode = CipherMode.CBC
        DBRijndaelManaged.Padding = PaddingMode.PKCS7
        Dim DBRijndaelManagedCreateEncryptor As ICryptoTransform = DBRijndaelManaged.CreateEncryptor(DBKey, IV)
        Dim DBMemoryStream As New MemoryStream
        Dim DBCryptoStream As New CryptoStream(DBMemoryStream, DBRijndaelManagedCreateEncryptor, CryptoStreamMode.Write)
        DBCryptoStream.Write(plaintext, 0, plaintext.Length)
        ' Adds PKCS7 padding up to the next multiple of 16 bytes, so 5 bytes of text become 16 and
        ' 16 bytes become 32.
        DBCryptoStream.FlushFinalBlock()
        Dim cipherTextByte = DBMemoryStream.ToArray
        DBMemoryStream.Close()
        DBCryptoStream.Close()
        Dim cipherTextString As String = Convert.ToBase64String(cipherTextByte)
        Return cipherTextString
    End Function

    Public Function Decrypt(ByVal inputText As String, ByVal key As String) As String
        'Note: Very similar to the encryption process.
        inputText = inputText.Replace(" "c, "+"c)
        Dim cipherTextBytes As Byte() = Convert.FromBase64String(inputText)
        Dim DBSalt As New Security.Cryptography.Rfc2898DeriveBytes(key, Salt, Iterations)
        Dim DBKey As Byte() = DBSalt.GetBytes(32)
        Dim DBRijndaelManaged As New System.Security.Cryptography.RijndaelManaged
        DBRijndaelManaged.Mode = CipherMode.CBC
        DBRijndaelManaged.Padding = PaddingMode.PKCS7
        Dim DBRijndaelManagedCreateDecryptor As ICryptoTransform = DBRijndaelManaged.CreateDecryptor(DBKey, IV)
        Dim DBMemoryStream As New System.IO.MemoryStream(cipherTextBytes)
        Dim DBCryptoStream As New CryptoStream(DBMemoryStream, DBRijndaelManagedCreateDecryptor, CryptoStreamMode.Read)
        ' A VB upper bound makes the buffer cipherTextBytes.Length + 1 bytes long, which is enough
        ' because decrypted text is never longer than its ciphertext.
        Dim plaintext(cipherTextBytes.Length) As Byte
        Dim decryptedByteCount As Integer = DBCryptoStream.Read(plaintext, 0, plaintext.Length)
        Dim readCount As Integer = decryptedByteCount
        ' Read may return fewer bytes than asked for, so the loop adds up the counts until Read
        ' returns 0.
        Do While readCount > 0
            readCount = DBCryptoStream.Read(plaintext, decryptedByteCount, plaintext.Length - decryptedByteCount)
            decryptedByteCount += readCount
        Loop
        DBMemoryStream.Close()
        DBCryptoStream.Close()
        ' Decodes only the bytes actually read. For example, 32 bytes of ciphertext from 16 bytes
        ' of text yield 16 bytes, and the unused zero bytes of the buffer are ignored.
        Dim clearText As String = System.Text.Encoding.UTF8.GetString(plaintext, 0, decryptedByteCount)
        Return clearText
    End Function
End Class
