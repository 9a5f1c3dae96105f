Public Class StringCryptor

    Private cipher As BlockCipher
    Private InitVector As Byte()


    ''' <summary>
    ''' Initializes a new StringCryptor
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
    ''' Encrypts a String
    ''' </summary>
    ''' <param name="plaintext">The Plaintext String to Encrypt</param>
    ''' <returns>The Ciphertext String</returns>
    Public Function EncryptString(ByVal plaintext As String) As String

        If Not License.ValidateLicense() Then Throw New Exception("You must have a valid license to use NorsaLor")

        If License.LicenseOwner = "Evaluation" Then
            Dim eval As New LicenseNoticeForm
            eval.ShowDialog()
        End If

        'Set the Initial Vector
        cipher.Initial_Vector = InitVector

        Return cipher.Encrypt(plaintext)

    End Function

    ''' <summary>
    ''' Decrypts a String
    ''' </summary>
    ''' <param name="ciphertext">The Ciphertext String to Decrypt</param>
    ''' <returns>The Plaintext String</returns>
    Public Function DecryptString(ByVal ciphertext As String) As String
        If Not License.ValidateLicense() Then Throw New Exception("You must have a valid license to use NorsaLor")

        If License.LicenseOwner = "Evaluation" Then
            Dim eval As New LicenseNoticeForm
            eval.ShowDialog()
        End If

        'Set the Initial Vector
        cipher.Initial_Vector = InitVector

        Return cipher.Decrypt(ciphertext)
    End Function


End Class
