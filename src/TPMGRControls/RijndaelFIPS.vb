Imports System.Security
Imports System.Security.Cryptography
Imports System.IO
Imports System.Text

''' <summary>
''' Provides AES (Rijndael) encryption with default parameter values (i.e. salt value), to be used for 
''' cases where developers wish to decouple individual files/applications from any control over individual cryptographic 
''' parameters; for example, when deploying files to legacy systems where maintenance docs may be unavailable.
''' </summary>
''' <remarks></remarks>
Friend Class Rijndael

    ''' <summary>
    ''' Creates a new instance of the Rijndael class with user-specified parameters (Salt, Iterations, and InitVector).
    ''' </summary>
    ''' <param name="strSalt">The salt value to be used by the class.</param>
    ''' <param name="intIterations">The number of iterations to be used by the password derivation algorithm.</param>
    ''' <param name="strInitVector">The initialization vector to be used by the class.</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal strSalt As String, ByVal intIterations As Integer, ByVal strInitVector As String)
        Me.saltValue = strSalt
        Me.passwordIterations = intIterations
        Me.initVector = strInitVector

        Me.saltValueBytes = Encoding.UTF8.GetBytes(Me.saltValue)
        Dim objPassword As Rfc2898DeriveBytes = New Rfc2898DeriveBytes(Me.initVector, Me.saltValueBytes, Me.passwordIterations)

        Me.initVectorBytes = objPassword.GetBytes(16) 'Rijndael is restricted to block size/input size of 128bit/16bytes
    End Sub


    ''' <summary>
    ''' Creates a new instance of the Rijndael class with default parameters (Salt, Iterations, and InitVector) - used mostly for securing publicly-available configuration files.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        Me.saltValueBytes = Encoding.UTF8.GetBytes(Me.saltValue)
        Dim objPassword As Rfc2898DeriveBytes = New Rfc2898DeriveBytes(Me.initVector, Me.saltValueBytes, Me.passwordIterations)

        Me.initVectorBytes = objPassword.GetBytes(16) 'Rijndael is restricted to block size/input size of 128bit/16bytes
    End Sub


    Private saltValue As String = DefaultRijndaelParameters.Salt
    ''' <summary>
    ''' The salt value used to initialize the PasswordDeriveBytes() function; Must be at least 8 bits long.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property Salt As String
        Get
            Return Me.saltValue
        End Get
    End Property

    Private passwordIterations As Integer = DefaultRijndaelParameters.Iterations
    ''' <summary>
    ''' The number of iterations used when generating the key using the PasswordDeriveBytes() function. (Recommended: 60,000; Maximum: 2^31)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property Iterations As Integer
        Get
            Return Me.passwordIterations
        End Get
    End Property

    Private initVector As String = DefaultRijndaelParameters.InitializationVector
    ''' <summary>
    ''' The initialization vector used when creating the Rijndael Managed Encryption Key; Must be at least 16 bits (ASCII chars) long. (Recommended: 128 bits or higher)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    ReadOnly Property InitializationVector As String
        Get
            Return Me.initVector
        End Get
    End Property



    Private initVectorBytes As Byte()
    Private saltValueBytes As Byte()

    Public Function CreateEncryptor(ByVal passPhrase As String, ByRef memStream As System.IO.Stream) As CryptoStream

        Dim objPassword As Rfc2898DeriveBytes = New Rfc2898DeriveBytes(passPhrase, Me.saltValueBytes, Me.passwordIterations)
        Dim keyBytes() As Byte = objPassword.GetBytes(32)

        Dim objAlgorithm As RijndaelManaged = New RijndaelManaged
        objAlgorithm.KeySize = 256 'key length in bits (8 bits in one byte)
        objAlgorithm.BlockSize = 128 'fips-approved block size of 128 bits
        objAlgorithm.Mode = CipherMode.CBC
        objAlgorithm.Padding = PaddingMode.PKCS7
        Dim rijndaelEncryptor As ICryptoTransform = objAlgorithm.CreateEncryptor(keyBytes, Me.initVectorBytes)

        Return New System.Security.Cryptography.CryptoStream(memStream, rijndaelEncryptor, CryptoStreamMode.Write)
    End Function

    Public Function CreateDecryptor(ByVal passPhrase As String, ByRef memStream As System.IO.Stream) As CryptoStream
        Dim objPassword As Rfc2898DeriveBytes = New Rfc2898DeriveBytes(passPhrase, Me.saltValueBytes, Me.passwordIterations)
        Dim keyBytes() As Byte = objPassword.GetBytes(32)

        Dim objAlgorithm As RijndaelManaged = New RijndaelManaged
        objAlgorithm.KeySize = 256 'fips-compliant key length in bits (8 bits in one byte)
        objAlgorithm.BlockSize = 128 'fips-approved block size of 128 bits (16 chars)
        objAlgorithm.Mode = CipherMode.CBC
        objAlgorithm.Padding = PaddingMode.PKCS7
        Dim rijndaelDecryptor As ICryptoTransform = objAlgorithm.CreateDecryptor(keyBytes, Me.initVectorBytes)

        Return New System.Security.Cryptography.CryptoStream(memStream, rijndaelDecryptor, CryptoStreamMode.Write)

    End Function
    ''' <summary>
    ''' Encrypts specified plaintext using Rijndael symmetric key algorithm and returns a base64-encoded result.
    ''' </summary>
    ''' <param name="plainText">The plaintext to be encrypted</param>
    ''' <param name="passPhrase">The password to be used for deriving encrypting key using PasswordDeriveBytes() function; In most cases this will be a secure combination of characters (set in calling app.config per installation) that is minimum 14 characters.</param>
    ''' <returns>A string representing the passed plaintext in encrypted form.</returns>
    ''' <remarks></remarks>
    Public Function EncryptString(ByVal plainText As String, ByVal passPhrase As String) As String
        'This example came from MSDN, and is fully documented there "Walkthrough:  Using a CryptoStream to Encrypt and Decrypt Data"
        'The output is Base64 coded

        'Convert the plain text string into a byte array. 
        Dim plainTextBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(plainText)

        'Create the password, and retrieve the key bytes. 
        Dim objPassword As Rfc2898DeriveBytes = New Rfc2898DeriveBytes(passPhrase, Me.saltValueBytes, Me.passwordIterations)
        Dim keyBytes() As Byte = objPassword.GetBytes(32)

        ' Create a new Rijndael object
        ' with the key and IV, and create an encryptor. 
        Dim objAlgorithm As RijndaelManaged = New RijndaelManaged
        objAlgorithm.Mode = CipherMode.CBC
        objAlgorithm.Padding = PaddingMode.PKCS7
        Dim rijndaelEncryptor As ICryptoTransform = objAlgorithm.CreateEncryptor(keyBytes, Me.initVectorBytes)

        ' Create memory streams and a crypto stream. Write the encrypted
        ' data to the memory stream as the CryptoStream writes. Converting the
        ' byte() to and from a string is by using a binary converter class.
        Dim memStream As New System.IO.MemoryStream
        Dim encStream As New System.Security.Cryptography.CryptoStream(memStream, rijndaelEncryptor, System.Security.Cryptography.CryptoStreamMode.Write)

        ' Encrypt the byte() array.
        encStream.Write(plainTextBytes, 0, plainTextBytes.Length)
        encStream.FlushFinalBlock()

        ' Since memStream was updated, this gets its value.
        Dim memStreamBytes As Byte() = memStream.ToArray()

        memStream.Close()
        encStream.Close()

        ' Memory stream contains binary data, encode this into base-64 string.
        Dim cipherText As String = System.Convert.ToBase64String(memStreamBytes)

        Return cipherText
    End Function

    ''' <summary>
    ''' Decrypts a given a string representing base64-encoded ciphertext and returns a string representing plaintext.
    ''' </summary>
    ''' <param name="cipherText">A string representing a base64 encoded value to be decrypted.</param>
    ''' <param name="passPhrase">The password to be used for deriving encrypting key using PasswordDeriveBytes() function; In most cases this will be a secure combination of characters (set in calling app.config per installation) that is minimum 14 characters.</param>
    ''' <returns>A string representing the decrypted plain text.</returns>
    ''' <remarks></remarks>
    Public Function DecryptString(ByVal cipherText As String, ByVal passPhrase As String) As String

        cipherText = cipherText.Replace(" ", "+")
        'This example came from MSDN and is fully documented there "Walkthrough:  Using a CryptoStream to Encrypt and Decrypt Data"
        'Convert the sBase64 input into a byte array.
        Dim cipherTextBytes As Byte() = System.Convert.FromBase64String(cipherText)

        'Create the password, and retrieve the key bytes. 
        Dim objPassword As Rfc2898DeriveBytes = New Rfc2898DeriveBytes(passPhrase, Me.saltValueBytes, Me.passwordIterations)
        Dim keyBytes() As Byte = objPassword.GetBytes(32)

        'Create a new Rijndael object
        'with the key and IV, and create a decryptor. 
        Dim objAlgorithm As RijndaelManaged = New RijndaelManaged
        objAlgorithm.Mode = CipherMode.CBC
        objAlgorithm.Padding = PaddingMode.PKCS7
        Dim rijndaelDecryptor As ICryptoTransform = objAlgorithm.CreateDecryptor(keyBytes, Me.initVectorBytes)

        'Create memory streams and a crypto stream. Write the encrypted 
        'data to the memory stream as the CryptoStream writes. Converting the byte() 
        'to and from a string is by using a binary converter class.
        Dim memStream As New System.IO.MemoryStream(cipherTextBytes)
        Dim decStream As New System.Security.Cryptography.CryptoStream(memStream, rijndaelDecryptor, System.Security.Cryptography.CryptoStreamMode.Read)

        'Decrypt the byte() array. 
        Dim plainTextBytes(cipherTextBytes.Length) As Byte
        Dim decryptedByteCount As Integer = 0
        Dim readCount As Integer
        Do
            readCount = decStream.Read(plainTextBytes, decryptedByteCount, plainTextBytes.Length - decryptedByteCount)
            decryptedByteCount += readCount
        Loop While readCount > 0

        memStream.Close()
        decStream.Close()

        ' Convert the output back to string from byte() and return.
        Return System.Text.Encoding.UTF8.GetString(plainTextBytes, 0, decryptedByteCount)
    End Function
End Class

Friend Class DefaultRijndaelParameters
    Private Shared saltValue As String = "<SALT_PLACEHOLDER>"
    ''' <summary>
    ''' The salt value used to initialize the PasswordDeriveBytes() function; Must be at least 8 bits long.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared ReadOnly Property Salt As String
        Get
            Return DefaultRijndaelParameters.saltValue
        End Get
    End Property


    Private Shared passwordIterations As Integer = 60000
    ''' <summary>
    ''' The number of iterations used when generating the key using the PasswordDeriveBytes() function. (Recommended: 60,000; Maximum: 2^31)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared ReadOnly Property Iterations As Integer
        Get
            Return DefaultRijndaelParameters.passwordIterations
        End Get
    End Property

    Private Shared initVector As String = "<INIT_VECTOR_PLACEHOLDER>"
    ''' <summary>
    ''' The initialization vector used when creating the Rijndael Managed Encryption Key; Must be at least 16 bits (ASCII chars) long. (Recommended: 128 bits or higher)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared ReadOnly Property InitializationVector As String
        Get
            Return DefaultRijndaelParameters.initVector
        End Get
    End Property

End Class
