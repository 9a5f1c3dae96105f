Public Class ByteCryptor

    Private cipher As BlockCipher


    Private InitVector As Byte()


    ''' <summary>
    ''' Initializes a new ByteCryptor Instance
    ''' </summary>
    ''' <param name="password">The Password to use for encryption/decryption</param>
    ''' <param name="salt">The salt to use for encryption/decryption</param>
    ''' <param name="init_vector">The Initialization Vector to use for encryption/decryption</param>
    ''' <param name="iterations">The iteration count to use for password generation</param>
    Sub New(password As String, salt As String, init_vector As String, iterations As Integer)

        cipher = New BlockCipher
        cipher.Initialize(password, salt, iterations)

        'Derive an Initialization Vector using the provided salt and init_vector
        InitVector = KeyDeriver.String2InitVector(16, init_vector, salt, iterations)
    End Sub

    ''' <summary>
    ''' Encrypts an array of bytes
    ''' </summary>
    ''' <param name="plaintext">The Plaintext Bytes to encrypt</param>
    ''' <returns>The Ciphertext Bytes</returns>
    Public Function EncryptBytes(ByVal plaintext As Byte()) As Byte()

        If Not License.ValidateLicense() Then Throw New Exception("You must have a valid license to use NorsaLor")


        If License.LicenseOwner = "Evaluation" Then
            Dim eval As New LicenseNoticeForm
            eval.ShowDialog()
        End If


        'Initialize the Encryption Instance
        cipher.Plaintext = plaintext
        cipher.PlaintextLength = plaintext.Length
        cipher.Initial_Vector = InitVector
        cipher.Encrypt()

        Return cipher.Ciphertext.ToArray

    End Function

    ''' <summary>
    ''' Decrypts an array of bytes
    ''' </summary>
    ''' <param name="ciphertext">The Ciphertext Bytes to Decrypt</param>
    ''' <returns>The Plaintext Bytes</returns>
    Public Function DecryptBytes(ByVal ciphertext As Byte()) As Byte()
        If Not License.ValidateLicense() Then Throw New Exception("You must have a valid license to use NorsaLor")

        If License.LicenseOwner = "Evaluation" Then
            Dim eval As New LicenseNoticeForm
            eval.ShowDialog()
        End If

        'Initialize the Decryption Instance
        cipher.Plaintext = ciphertext
        cipher.PlaintextLength = ciphertext.Length
        cipher.Initial_Vector = InitVector
        cipher.Decrypt()

        Return cipher.Ciphertext.ToArray
    End Function

End Class
